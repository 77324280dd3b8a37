<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WebClientFieldEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlControls As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lstOptions As FendeTix.MagnoListBox
    Friend WithEvents CtrlTextSeparator4 As FendeTix.ctrlTextSeparator
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstItems As FendeTix.ListViewDoubleBuffered
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MagnoGradient1 As FendeTix.MagnoGradient
    Friend WithEvents lblEdit As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(WebClientFieldEditor))
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.lstOptions = New FendeTix.MagnoListBox
        Me.CtrlTextSeparator4 = New FendeTix.ctrlTextSeparator
        Me.lstItems = New FendeTix.ListViewDoubleBuffered
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblEdit = New System.Windows.Forms.Label
        Me.MagnoGradient1 = New FendeTix.MagnoGradient
        Me.SuspendLayout()
        '
        'pnlControls
        '
        Me.pnlControls.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlControls.AutoScroll = True
        Me.pnlControls.BackColor = System.Drawing.SystemColors.Window
        Me.pnlControls.Location = New System.Drawing.Point(247, 60)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(413, 241)
        Me.pnlControls.TabIndex = 3
        '
        'lstOptions
        '
        Me.lstOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstOptions.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstOptions.Image = CType(resources.GetObject("lstOptions.Image"), System.Drawing.Image)
        Me.lstOptions.Items.AddRange(New Object() {"*Customize Work Order Forms", """Submit Work Order"" page", """Edit Work Order"" page", "*Customize User Forms", """Create New Account"" page", "*Customize Search and History", "Search results page", "History page"})
        Me.lstOptions.ListBoxType = FendeTix.MagnoListBoxType.Standard
        Me.lstOptions.Location = New System.Drawing.Point(12, 37)
        Me.lstOptions.Name = "lstOptions"
        Me.lstOptions.Size = New System.Drawing.Size(226, 266)
        Me.lstOptions.TabIndex = 4
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "Forms and Fields"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(655, 16)
        Me.CtrlTextSeparator4.TabIndex = 65
        '
        'lstItems
        '
        Me.lstItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstItems.Location = New System.Drawing.Point(245, 36)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(417, 267)
        Me.lstItems.TabIndex = 67
        Me.lstItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Field"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Visible"
        Me.ColumnHeader2.Width = 45
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Edtiable"
        Me.ColumnHeader3.Width = 50
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(254, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 15)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Field"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(542, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 15)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Visible"
        '
        'lblEdit
        '
        Me.lblEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEdit.BackColor = System.Drawing.SystemColors.Window
        Me.lblEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEdit.Location = New System.Drawing.Point(589, 42)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(48, 15)
        Me.lblEdit.TabIndex = 70
        Me.lblEdit.Text = "Editable"
        '
        'MagnoGradient1
        '
        Me.MagnoGradient1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoGradient1.Color1 = System.Drawing.SystemColors.Highlight
        Me.MagnoGradient1.Color2 = System.Drawing.SystemColors.Window
        Me.MagnoGradient1.ColorGradientType = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MagnoGradient1.Location = New System.Drawing.Point(247, 59)
        Me.MagnoGradient1.Name = "MagnoGradient1"
        Me.MagnoGradient1.Size = New System.Drawing.Size(410, 1)
        Me.MagnoGradient1.TabIndex = 71
        '
        'WebClientFieldEditor
        '
        Me.Controls.Add(Me.MagnoGradient1)
        Me.Controls.Add(Me.lblEdit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CtrlTextSeparator4)
        Me.Controls.Add(Me.lstOptions)
        Me.Controls.Add(Me.pnlControls)
        Me.Controls.Add(Me.lstItems)
        Me.Name = "WebClientFieldEditor"
        Me.Size = New System.Drawing.Size(671, 313)
        Me.ResumeLayout(False)

    End Sub
End Class
