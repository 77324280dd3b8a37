Partial Class UserNoteControl
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MagnoPanel5 As MagnoPanel

    Friend WithEvents txtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MagnoPanel5 = New FendeTix.MagnoPanel
        Me.txtDate = New System.Windows.Forms.DateTimePicker
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.txtSummary = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.MagnoPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.White
        Me.MagnoPanel5.Controls.Add(Me.txtDate)
        Me.MagnoPanel5.Controls.Add(Me.txtNotes)
        Me.MagnoPanel5.Controls.Add(Me.txtSummary)
        Me.MagnoPanel5.Controls.Add(Me.Label4)
        Me.MagnoPanel5.Controls.Add(Me.Label3)
        Me.MagnoPanel5.Controls.Add(Me.Label2)
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel5.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelColorMode = FendeTix.TheMagnoPanelColor.Silver
        Me.MagnoPanel5.Size = New System.Drawing.Size(430, 399)
        Me.MagnoPanel5.TabIndex = 291
        '
        'txtDate
        '
        Me.txtDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.txtDate.Location = New System.Drawing.Point(77, 43)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(345, 20)
        Me.txtDate.TabIndex = 1
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(77, 74)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(345, 314)
        Me.txtNotes.TabIndex = 2
        Me.txtNotes.Text = ""
        '
        'txtSummary
        '
        Me.txtSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSummary.Location = New System.Drawing.Point(77, 12)
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(345, 20)
        Me.txtSummary.TabIndex = 0
        Me.txtSummary.Text = ""
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(10, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Notes:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(10, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 20)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(10, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Summary:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UserNoteControl
        '
        Me.Controls.Add(Me.MagnoPanel5)
        Me.Name = "UserNoteControl"
        Me.Size = New System.Drawing.Size(430, 399)
        Me.MagnoPanel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
