<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FieldEditorControl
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

  Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents chkEditableOnWebClientSubmitForm As System.Windows.Forms.CheckBox
    Friend WithEvents chkVisibleOnWebClientSubmitForm As System.Windows.Forms.CheckBox
    Friend WithEvents chkVisibleOnWebClientEditForm As System.Windows.Forms.CheckBox
    Friend WithEvents chkEditableOnWebClientEditForm As System.Windows.Forms.CheckBox
    Friend WithEvents chkVisibleInHistory As System.Windows.Forms.CheckBox
    Friend WithEvents chkVisibleInSearchResults As System.Windows.Forms.CheckBox
    Friend WithEvents MagnoGradient2 As MagnoGradient
    Friend WithEvents MagnoGradient3 As MagnoGradient

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
    Me.TextBox1 = New System.Windows.Forms.TextBox
    Me.pnlControls = New System.Windows.Forms.Panel
    Me.chkVisibleInHistory = New System.Windows.Forms.CheckBox
    Me.chkVisibleInSearchResults = New System.Windows.Forms.CheckBox
    Me.chkEditableOnWebClientEditForm = New System.Windows.Forms.CheckBox
    Me.chkVisibleOnWebClientEditForm = New System.Windows.Forms.CheckBox
    Me.chkEditableOnWebClientSubmitForm = New System.Windows.Forms.CheckBox
    Me.chkVisibleOnWebClientSubmitForm = New System.Windows.Forms.CheckBox
    Me.MagnoGradient2 = New FendeTix.MagnoGradient
    Me.MagnoGradient3 = New FendeTix.MagnoGradient
    Me.pnlControls.SuspendLayout()
    Me.SuspendLayout()
    '
    'ColumnHeader1
    '
    Me.ColumnHeader1.Text = "Description"
    Me.ColumnHeader1.Width = 300
    '
    'TextBox1
    '
    Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TextBox1.Location = New System.Drawing.Point(0, 0)
    Me.TextBox1.Multiline = True
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.Size = New System.Drawing.Size(443, 211)
    Me.TextBox1.TabIndex = 0
    Me.TextBox1.Text = ""
    '
    'pnlControls
    '
    Me.pnlControls.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.pnlControls.AutoScroll = True
    Me.pnlControls.BackColor = System.Drawing.SystemColors.Window
    Me.pnlControls.Controls.Add(Me.MagnoGradient3)
    Me.pnlControls.Controls.Add(Me.MagnoGradient2)
    Me.pnlControls.Controls.Add(Me.chkVisibleInHistory)
    Me.pnlControls.Controls.Add(Me.chkVisibleInSearchResults)
    Me.pnlControls.Controls.Add(Me.chkEditableOnWebClientEditForm)
    Me.pnlControls.Controls.Add(Me.chkVisibleOnWebClientEditForm)
    Me.pnlControls.Controls.Add(Me.chkEditableOnWebClientSubmitForm)
    Me.pnlControls.Controls.Add(Me.chkVisibleOnWebClientSubmitForm)
    Me.pnlControls.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.pnlControls.Location = New System.Drawing.Point(4, 2)
    Me.pnlControls.Name = "pnlControls"
    Me.pnlControls.Size = New System.Drawing.Size(436, 206)
    Me.pnlControls.TabIndex = 1
    '
    'chkVisibleInHistory
    '
    Me.chkVisibleInHistory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.chkVisibleInHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.chkVisibleInHistory.Location = New System.Drawing.Point(13, 152)
    Me.chkVisibleInHistory.Name = "chkVisibleInHistory"
    Me.chkVisibleInHistory.Size = New System.Drawing.Size(402, 24)
    Me.chkVisibleInHistory.TabIndex = 8
    Me.chkVisibleInHistory.Tag = "VisibleInHistory"
    Me.chkVisibleInHistory.Text = "Visible in history"
    '
    'chkVisibleInSearchResults
    '
    Me.chkVisibleInSearchResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.chkVisibleInSearchResults.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.chkVisibleInSearchResults.Location = New System.Drawing.Point(13, 127)
    Me.chkVisibleInSearchResults.Name = "chkVisibleInSearchResults"
    Me.chkVisibleInSearchResults.Size = New System.Drawing.Size(402, 24)
    Me.chkVisibleInSearchResults.TabIndex = 6
    Me.chkVisibleInSearchResults.Tag = "VisibleInSearchResults"
    Me.chkVisibleInSearchResults.Text = "Visible in search results"
    '
    'chkEditableOnWebClientEditForm
    '
    Me.chkEditableOnWebClientEditForm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.chkEditableOnWebClientEditForm.Enabled = False
    Me.chkEditableOnWebClientEditForm.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.chkEditableOnWebClientEditForm.Location = New System.Drawing.Point(32, 94)
    Me.chkEditableOnWebClientEditForm.Name = "chkEditableOnWebClientEditForm"
    Me.chkEditableOnWebClientEditForm.Size = New System.Drawing.Size(398, 24)
    Me.chkEditableOnWebClientEditForm.TabIndex = 5
    Me.chkEditableOnWebClientEditForm.Tag = "EditableOnWebClientEditForm"
    Me.chkEditableOnWebClientEditForm.Text = "Editable on web client edit form"
    '
    'chkVisibleOnWebClientEditForm
    '
    Me.chkVisibleOnWebClientEditForm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.chkVisibleOnWebClientEditForm.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.chkVisibleOnWebClientEditForm.Location = New System.Drawing.Point(13, 67)
    Me.chkVisibleOnWebClientEditForm.Name = "chkVisibleOnWebClientEditForm"
    Me.chkVisibleOnWebClientEditForm.Size = New System.Drawing.Size(402, 24)
    Me.chkVisibleOnWebClientEditForm.TabIndex = 2
    Me.chkVisibleOnWebClientEditForm.Tag = "VisibleOnWebClientEditForm"
    Me.chkVisibleOnWebClientEditForm.Text = "Visible on web client edit form"
    '
    'chkEditableOnWebClientSubmitForm
    '
    Me.chkEditableOnWebClientSubmitForm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.chkEditableOnWebClientSubmitForm.Enabled = False
    Me.chkEditableOnWebClientSubmitForm.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.chkEditableOnWebClientSubmitForm.Location = New System.Drawing.Point(32, 33)
    Me.chkEditableOnWebClientSubmitForm.Name = "chkEditableOnWebClientSubmitForm"
    Me.chkEditableOnWebClientSubmitForm.Size = New System.Drawing.Size(398, 24)
    Me.chkEditableOnWebClientSubmitForm.TabIndex = 1
    Me.chkEditableOnWebClientSubmitForm.Tag = "EditableOnWebClientSubmitForm"
    Me.chkEditableOnWebClientSubmitForm.Text = "Editable on web client submit form"
    '
    'chkVisibleOnWebClientSubmitForm
    '
    Me.chkVisibleOnWebClientSubmitForm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.chkVisibleOnWebClientSubmitForm.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.chkVisibleOnWebClientSubmitForm.Location = New System.Drawing.Point(13, 8)
    Me.chkVisibleOnWebClientSubmitForm.Name = "chkVisibleOnWebClientSubmitForm"
    Me.chkVisibleOnWebClientSubmitForm.Size = New System.Drawing.Size(402, 24)
    Me.chkVisibleOnWebClientSubmitForm.TabIndex = 0
    Me.chkVisibleOnWebClientSubmitForm.Tag = "VisibleOnWebClientSubmitForm"
    Me.chkVisibleOnWebClientSubmitForm.Text = "Visible on web client submit form"
    '
    'MagnoGradient2
    '
    Me.MagnoGradient2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.MagnoGradient2.Color1 = System.Drawing.SystemColors.ActiveCaption
    Me.MagnoGradient2.Color2 = System.Drawing.Color.Empty
    Me.MagnoGradient2.ColorGradientType = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
    Me.MagnoGradient2.Location = New System.Drawing.Point(5, 62)
    Me.MagnoGradient2.Name = "MagnoGradient2"
    Me.MagnoGradient2.Size = New System.Drawing.Size(412, 1)
    Me.MagnoGradient2.TabIndex = 10
    '
    'MagnoGradient3
    '
    Me.MagnoGradient3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.MagnoGradient3.Color1 = System.Drawing.SystemColors.ActiveCaption
    Me.MagnoGradient3.Color2 = System.Drawing.Color.Empty
    Me.MagnoGradient3.ColorGradientType = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
    Me.MagnoGradient3.Location = New System.Drawing.Point(5, 122)
    Me.MagnoGradient3.Name = "MagnoGradient3"
    Me.MagnoGradient3.Size = New System.Drawing.Size(412, 1)
    Me.MagnoGradient3.TabIndex = 11
    '
    'FieldEditorControl
    '
    Me.Controls.Add(Me.pnlControls)
    Me.Controls.Add(Me.TextBox1)
    Me.Name = "FieldEditorControl"
    Me.Size = New System.Drawing.Size(443, 211)
    Me.pnlControls.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
