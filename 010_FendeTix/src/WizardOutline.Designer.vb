<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WizardOutline
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lbl1 As FendeTix.MagnoLabel
    Friend WithEvents lbl2 As FendeTix.MagnoLabel
    Friend WithEvents lbl3 As FendeTix.MagnoLabel
    Friend WithEvents lbl4 As FendeTix.MagnoLabel
    Friend WithEvents lbl5 As FendeTix.MagnoLabel
    Friend WithEvents lbl6 As FendeTix.MagnoLabel
    Friend WithEvents lbl7 As FendeTix.MagnoLabel
    Friend WithEvents lbl8 As FendeTix.MagnoLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl1 = New FendeTix.MagnoLabel
        Me.lbl2 = New FendeTix.MagnoLabel
        Me.lbl3 = New FendeTix.MagnoLabel
        Me.lbl4 = New FendeTix.MagnoLabel
        Me.lbl5 = New FendeTix.MagnoLabel
        Me.lbl6 = New FendeTix.MagnoLabel
        Me.lbl7 = New FendeTix.MagnoLabel
        Me.lbl8 = New FendeTix.MagnoLabel
        Me.SuspendLayout()
        '
        'lbl1
        '
        Me.lbl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lbl1.Location = New System.Drawing.Point(0, 0)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.PanelColorMode = FendeTix.TheMagnoPanelColor.LabelText
        Me.lbl1.Size = New System.Drawing.Size(222, 24)
        Me.lbl1.TabIndex = 2
        Me.lbl1.Text = "[Outline]"
        Me.lbl1.Visible = False
        '
        'lbl2
        '
        Me.lbl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lbl2.Location = New System.Drawing.Point(0, 24)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.PanelColorMode = FendeTix.TheMagnoPanelColor.LabelText
        Me.lbl2.Size = New System.Drawing.Size(222, 24)
        Me.lbl2.TabIndex = 3
        Me.lbl2.Text = "[Outline]"
        Me.lbl2.Visible = False
        '
        'lbl3
        '
        Me.lbl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lbl3.Location = New System.Drawing.Point(0, 48)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.PanelColorMode = FendeTix.TheMagnoPanelColor.LabelText
        Me.lbl3.Size = New System.Drawing.Size(222, 24)
        Me.lbl3.TabIndex = 4
        Me.lbl3.Text = "[Outline]"
        Me.lbl3.Visible = False
        '
        'lbl4
        '
        Me.lbl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lbl4.Location = New System.Drawing.Point(0, 72)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.PanelColorMode = FendeTix.TheMagnoPanelColor.LabelText
        Me.lbl4.Size = New System.Drawing.Size(222, 24)
        Me.lbl4.TabIndex = 5
        Me.lbl4.Text = "[Outline]"
        Me.lbl4.Visible = False
        '
        'lbl5
        '
        Me.lbl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lbl5.Location = New System.Drawing.Point(0, 96)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.PanelColorMode = FendeTix.TheMagnoPanelColor.LabelText
        Me.lbl5.Size = New System.Drawing.Size(222, 24)
        Me.lbl5.TabIndex = 6
        Me.lbl5.Text = "[Outline]"
        Me.lbl5.Visible = False
        '
        'lbl6
        '
        Me.lbl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lbl6.Location = New System.Drawing.Point(0, 120)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.PanelColorMode = FendeTix.TheMagnoPanelColor.LabelText
        Me.lbl6.Size = New System.Drawing.Size(222, 24)
        Me.lbl6.TabIndex = 7
        Me.lbl6.Text = "[Outline]"
        Me.lbl6.Visible = False
        '
        'lbl7
        '
        Me.lbl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lbl7.Location = New System.Drawing.Point(0, 144)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.PanelColorMode = FendeTix.TheMagnoPanelColor.LabelText
        Me.lbl7.Size = New System.Drawing.Size(222, 24)
        Me.lbl7.TabIndex = 8
        Me.lbl7.Text = "[Outline]"
        Me.lbl7.Visible = False
        '
        'lbl8
        '
        Me.lbl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lbl8.Location = New System.Drawing.Point(0, 168)
        Me.lbl8.Name = "lbl8"
        Me.lbl8.PanelColorMode = FendeTix.TheMagnoPanelColor.LabelText
        Me.lbl8.Size = New System.Drawing.Size(222, 24)
        Me.lbl8.TabIndex = 9
        Me.lbl8.Text = "[Outline]"
        Me.lbl8.Visible = False
        '
        'WizardOutline
        '
        Me.Controls.Add(Me.lbl8)
        Me.Controls.Add(Me.lbl7)
        Me.Controls.Add(Me.lbl6)
        Me.Controls.Add(Me.lbl5)
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lbl1)
        Me.Name = "WizardOutline"
        Me.Size = New System.Drawing.Size(222, 244)
        Me.ResumeLayout(False)

    End Sub
End Class
