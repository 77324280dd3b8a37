<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DraderelBoxCollection
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents DraderelBoxItem1 As FendeTix.DraderelBoxItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnScrollRight As System.Windows.Forms.Button
    Friend WithEvents DraderelBoxLeftItem1 As FendeTix.DraderelBoxLeftItem
    Friend WithEvents btnScrollLeft As System.Windows.Forms.Button
    Friend WithEvents lblLookup As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DraderelBoxItem1 = New FendeTix.DraderelBoxItem
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.btnScrollRight = New System.Windows.Forms.Button
        Me.btnScrollLeft = New System.Windows.Forms.Button
        Me.DraderelBoxLeftItem1 = New FendeTix.DraderelBoxLeftItem
        Me.lblLookup = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'DraderelBoxItem1
        '
        Me.DraderelBoxItem1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DraderelBoxItem1.BackColor = System.Drawing.SystemColors.Window
        Me.DraderelBoxItem1.Location = New System.Drawing.Point(2, 2)
        Me.DraderelBoxItem1.Name = "DraderelBoxItem1"
        Me.DraderelBoxItem1.Size = New System.Drawing.Size(148, 18)
        Me.DraderelBoxItem1.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(189, 22)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = ""
        '
        'btnScrollRight
        '
        Me.btnScrollRight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScrollRight.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnScrollRight.Location = New System.Drawing.Point(171, 2)
        Me.btnScrollRight.Name = "btnScrollRight"
        Me.btnScrollRight.Size = New System.Drawing.Size(16, 19)
        Me.btnScrollRight.TabIndex = 4
        Me.btnScrollRight.Text = ">"
        '
        'btnScrollLeft
        '
        Me.btnScrollLeft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScrollLeft.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnScrollLeft.Location = New System.Drawing.Point(156, 2)
        Me.btnScrollLeft.Name = "btnScrollLeft"
        Me.btnScrollLeft.Size = New System.Drawing.Size(16, 19)
        Me.btnScrollLeft.TabIndex = 5
        Me.btnScrollLeft.Text = "<"
        '
        'DraderelBoxLeftItem1
        '
        Me.DraderelBoxLeftItem1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DraderelBoxLeftItem1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelBoxLeftItem1.Name = "DraderelBoxLeftItem1"
        Me.DraderelBoxLeftItem1.Size = New System.Drawing.Size(2, 22)
        Me.DraderelBoxLeftItem1.TabIndex = 6
        '
        'lblLookup
        '
        Me.lblLookup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLookup.BackColor = System.Drawing.SystemColors.Window
        Me.lblLookup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLookup.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblLookup.Location = New System.Drawing.Point(4, 4)
        Me.lblLookup.Name = "lblLookup"
        Me.lblLookup.Size = New System.Drawing.Size(179, 15)
        Me.lblLookup.TabIndex = 7
        Me.lblLookup.Text = "Click to lookup"
        '
        'DraderelBoxCollection
        '
        Me.Controls.Add(Me.btnScrollRight)
        Me.Controls.Add(Me.btnScrollLeft)
        Me.Controls.Add(Me.lblLookup)
        Me.Controls.Add(Me.DraderelBoxLeftItem1)
        Me.Controls.Add(Me.DraderelBoxItem1)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "DraderelBoxCollection"
        Me.Size = New System.Drawing.Size(189, 22)
        Me.ResumeLayout(False)

    End Sub

End Class
