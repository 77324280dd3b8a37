Option Strict On
Partial Class ctrlUserDefinedFieldsDateTime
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

    Friend WithEvents btnBrowseDate As System.Windows.Forms.Button
    Friend WithEvents txtDateTime As System.Windows.Forms.TextBox
    Friend WithEvents lblText As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtDateTime = New System.Windows.Forms.TextBox
        Me.lblText = New System.Windows.Forms.Label
        Me.btnBrowseDate = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtDateTime
        '
        Me.txtDateTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDateTime.Location = New System.Drawing.Point(97, 5)
        Me.txtDateTime.Name = "txtDateTime"
        Me.txtDateTime.Size = New System.Drawing.Size(94, 20)
        Me.txtDateTime.TabIndex = 907
        Me.txtDateTime.Text = ""
        '
        'lblText
        '
        Me.lblText.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(0, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(94, 30)
        Me.lblText.TabIndex = 906
        Me.lblText.Text = "[Label]:"
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBrowseDate
        '
        Me.btnBrowseDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseDate.Location = New System.Drawing.Point(198, 5)
        Me.btnBrowseDate.Name = "btnBrowseDate"
        Me.btnBrowseDate.Size = New System.Drawing.Size(23, 20)
        Me.btnBrowseDate.TabIndex = 908
        Me.btnBrowseDate.Text = "..."
        '
        'ctrlUserDefinedFieldsDateTime
        '
        Me.Controls.Add(Me.btnBrowseDate)
        Me.Controls.Add(Me.txtDateTime)
        Me.Controls.Add(Me.lblText)
        Me.Name = "ctrlUserDefinedFieldsDateTime"
        Me.Size = New System.Drawing.Size(223, 30)
        Me.ResumeLayout(False)

    End Sub

End Class
