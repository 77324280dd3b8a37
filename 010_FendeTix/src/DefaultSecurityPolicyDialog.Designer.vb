<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefaultSecurityPolicyDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator2 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPolicy_WebClient As System.Windows.Forms.TextBox
    Friend WithEvents btnLookupPolicy_WebClient As FendeTix.DraderelButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DefaultSecurityPolicyDialog))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPolicy_WebClient = New System.Windows.Forms.TextBox
        Me.btnLookupPolicy_WebClient = New FendeTix.DraderelButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(483, 220)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(403, 220)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(69, 10)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Web Client User Registration"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(492, 16)
        Me.CtrlTextSeparator1.TabIndex = 3
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(69, 98)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Other Policy Instances"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(492, 16)
        Me.CtrlTextSeparator2.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(71, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(487, 18)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "This policy will be applied to any new users registered via the DranoTro Web Client."
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(71, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Default policy:"
        '
        'txtPolicy_WebClient
        '
        Me.txtPolicy_WebClient.Location = New System.Drawing.Point(153, 57)
        Me.txtPolicy_WebClient.Name = "txtPolicy_WebClient"
        Me.txtPolicy_WebClient.ReadOnly = True
        Me.txtPolicy_WebClient.Size = New System.Drawing.Size(316, 20)
        Me.txtPolicy_WebClient.TabIndex = 7
        Me.txtPolicy_WebClient.Text = ""
        '
        'btnLookupPolicy_WebClient
        '
        Me.btnLookupPolicy_WebClient.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLookupPolicy_WebClient.ButtonImage = CType(resources.GetObject("btnLookupPolicy_WebClient.ButtonImage"), System.Drawing.Image)
        Me.btnLookupPolicy_WebClient.DropDown = False
        Me.btnLookupPolicy_WebClient.DropDownContextMenu = Nothing
        Me.btnLookupPolicy_WebClient.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLookupPolicy_WebClient.Location = New System.Drawing.Point(475, 56)
        Me.btnLookupPolicy_WebClient.Name = "btnLookupPolicy_WebClient"
        Me.btnLookupPolicy_WebClient.Size = New System.Drawing.Size(83, 23)
        Me.btnLookupPolicy_WebClient.TabIndex = 912
        Me.btnLookupPolicy_WebClient.Text = "Lookup"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(71, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(487, 18)
        Me.Label3.TabIndex = 913
        Me.Label3.Text = "There are no other default policy instances at this time..."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.TabIndex = 914
        Me.PictureBox1.TabStop = False
        '
        'DefaultSecurityPolicyDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(570, 254)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnLookupPolicy_WebClient)
        Me.Controls.Add(Me.txtPolicy_WebClient)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CtrlTextSeparator2)
        Me.Controls.Add(Me.CtrlTextSeparator1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DefaultSecurityPolicyDialog"
        Me.ShowInTaskbar = False
        Me.Text = "Default Policy Settings"
        Me.ResumeLayout(False)

    End Sub
End Class
