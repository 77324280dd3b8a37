Partial Class frmRegister
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRegistrationKey As System.Windows.Forms.TextBox
    Friend WithEvents pnlRegistration As System.Windows.Forms.Panel
    Friend WithEvents lblOrder As FendeTix.MagnoWebLabel
    Friend WithEvents lblRegistrationInformation As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend MagnoBalloon As MagnoBalloon.MagnoBalloon
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRegister))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtRegistrationKey = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator1 = New ctrlTextSeparator
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.MagnoBalloon = New MagnoBalloon.MagnoBalloon
        Me.pnlRegistration = New System.Windows.Forms.Panel
        Me.lblRegistrationInformation = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblOrder = New FendeTix.MagnoWebLabel
        Me.pnlRegistration.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(10, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(401, 33)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "To register this software, enter the registration key you received when you purcha" & _
        "sed the product below, then click Register."
        '
        'txtRegistrationKey
        '
        Me.txtRegistrationKey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRegistrationKey.Location = New System.Drawing.Point(110, 98)
        Me.txtRegistrationKey.Name = "txtRegistrationKey"
        Me.txtRegistrationKey.Size = New System.Drawing.Size(298, 20)
        Me.txtRegistrationKey.TabIndex = 1
        Me.txtRegistrationKey.Text = ""
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(10, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Registration Key:"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(10, 8)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Software Registration"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(410, 16)
        Me.CtrlTextSeparator1.TabIndex = 3
        '
        'btnRegister
        '
        Me.btnRegister.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRegister.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRegister.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegister.Location = New System.Drawing.Point(252, 142)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.TabIndex = 4
        Me.btnRegister.Text = "&Register"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(333, 142)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(10, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(426, 21)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "The registration key is a ten-digit string of letters and numbers located on the " & _
        "receipt."
        '
        'pnlRegistration
        '
        Me.pnlRegistration.Controls.Add(Me.lblRegistrationInformation)
        Me.pnlRegistration.Controls.Add(Me.PictureBox1)
        Me.pnlRegistration.Location = New System.Drawing.Point(8, 28)
        Me.pnlRegistration.Name = "pnlRegistration"
        Me.pnlRegistration.Size = New System.Drawing.Size(409, 105)
        Me.pnlRegistration.TabIndex = 10
        '
        'lblRegistrationInformation
        '
        Me.lblRegistrationInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRegistrationInformation.Location = New System.Drawing.Point(98, 37)
        Me.lblRegistrationInformation.Name = "lblRegistrationInformation"
        Me.lblRegistrationInformation.Size = New System.Drawing.Size(256, 31)
        Me.lblRegistrationInformation.TabIndex = 4
        Me.lblRegistrationInformation.Text = "The DranoTro Server 2005 has already been registered."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(55, 36)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'lblOrder
        '
        Me.lblOrder.BackColor = System.Drawing.SystemColors.Control
        Me.lblOrder.LinkText = "Order Product Online"
        Me.lblOrder.Location = New System.Drawing.Point(8, 142)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(242, 25)
        Me.lblOrder.TabIndex = 11
        '
        'frmRegister
        '
        Me.AcceptButton = Me.btnRegister
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(425, 178)
        Me.Controls.Add(Me.pnlRegistration)
        Me.Controls.Add(Me.lblOrder)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.CtrlTextSeparator1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtRegistrationKey)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegister"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Product Registration"
        Me.pnlRegistration.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
