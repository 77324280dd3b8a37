Partial Public Class ctrlLock
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Friend WithEvents pnlServer As DranoTroPanel
    Friend WithEvents pnlMidServer As System.Windows.Forms.Panel
    Friend WithEvents ctrlHeaderServer As FendeTix.ctrlPanelHeader
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents TextSep As FendeTix.ctrlTextSeparator
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlServer = New FendeTix.DranoTroPanel
        Me.pnlMidServer = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.TextSep = New FendeTix.ctrlTextSeparator
        Me.ctrlHeaderServer = New FendeTix.ctrlPanelHeader
        Me.pnlServer.SuspendLayout()
        Me.pnlMidServer.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlServer
        '
        Me.pnlServer.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlServer.AutoPaintBorder = True
        Me.pnlServer.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.pnlServer.Controls.Add(Me.pnlMidServer)
        Me.pnlServer.Controls.Add(Me.ctrlHeaderServer)
        Me.pnlServer.DockPadding.All = 1
        Me.pnlServer.Location = New System.Drawing.Point(119, 270)
        Me.pnlServer.MaximumSize = 296
        Me.pnlServer.MinimizationMode = CType(1, TheMinimizationMode)
        Me.pnlServer.MinimumSize = 32
        Me.pnlServer.Name = "pnlServer"
        Me.pnlServer.Size = New System.Drawing.Size(404, 197)
        Me.pnlServer.TabIndex = 336
        '
        'pnlMidServer
        '
        Me.pnlMidServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlMidServer.BackColor = System.Drawing.Color.White
        Me.pnlMidServer.Controls.Add(Me.Panel1)
        Me.pnlMidServer.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidServer.Name = "pnlMidServer"
        Me.pnlMidServer.Size = New System.Drawing.Size(402, 164)
        Me.pnlMidServer.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.lblPassword)
        Me.Panel1.Controls.Add(Me.txtPassword)
        Me.Panel1.Controls.Add(Me.TextSep)
        Me.Panel1.Location = New System.Drawing.Point(32, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(338, 144)
        Me.Panel1.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(228, 97)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "&OK"
        '
        'lblPassword
        '
        Me.lblPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPassword.Location = New System.Drawing.Point(13, 57)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(63, 21)
        Me.lblPassword.TabIndex = 11
        Me.lblPassword.Text = "&Password:"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(83, 52)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.txtPassword.Size = New System.Drawing.Size(235, 28)
        Me.txtPassword.TabIndex = 10
        Me.txtPassword.Tag = ""
        Me.txtPassword.Text = ""
        '
        'TextSep
        '
        Me.TextSep.Location = New System.Drawing.Point(13, 25)
        Me.TextSep.Name = "TextSep"
        Me.TextSep.SeparatorText = "Please specify your password"
        Me.TextSep.Size = New System.Drawing.Size(312, 16)
        Me.TextSep.TabIndex = 9
        '
        'ctrlHeaderServer
        '
        Me.ctrlHeaderServer.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderServer.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderServer.DockPadding.Left = 10
        Me.ctrlHeaderServer.Inverted = False
        Me.ctrlHeaderServer.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderServer.Name = "ctrlHeaderServer"
        Me.ctrlHeaderServer.ShowCloseBox = False
        Me.ctrlHeaderServer.Size = New System.Drawing.Size(402, 30)
        Me.ctrlHeaderServer.TabIndex = 1
        Me.ctrlHeaderServer.Title = "DranoTro Server"
        '
        'ctrlLock
        '
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(420, 189)
        Me.Controls.Add(Me.pnlServer)
        Me.Name = "ctrlLock"
        Me.Size = New System.Drawing.Size(643, 736)
        Me.pnlServer.ResumeLayout(False)
        Me.pnlMidServer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
