Partial Class ctrlAssetDefinitionControl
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

    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents lblText As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.lblText = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtText
        '
        Me.txtText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtText.Location = New System.Drawing.Point(121, 2)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(326, 20)
        Me.txtText.TabIndex = 909
        Me.txtText.Text = ""
        '
        'lblText
        '
        Me.lblText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblText.Location = New System.Drawing.Point(3, 5)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(114, 15)
        Me.lblText.TabIndex = 908
        Me.lblText.Text = "[Label]:"
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlAssetDefinitionControl
        '
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.lblText)
        Me.Name = "ctrlAssetDefinitionControl"
        Me.Size = New System.Drawing.Size(453, 25)
        Me.ResumeLayout(False)

    End Sub


End Class
