Imports FendeTix.DranoTro.Components


Partial Class frmConnectionSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtHost As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents txtAuxPort As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtProxyAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtProxyPort As System.Windows.Forms.TextBox
    Friend WithEvents txtProxyUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtProxyPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkProxy As System.Windows.Forms.CheckBox
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator2 As ctrlTextSeparator
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DraderelPanel1 As DraderelPanel
    Friend WithEvents DraderelPanel2 As DraderelPanel
    Friend WithEvents DraderelPanel3 As DraderelPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CtrlTextSeparator3 As ctrlTextSeparator
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkAutoConnect As System.Windows.Forms.CheckBox
    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents DockControl1 As TD.SandDock.DockControl
    Friend WithEvents tbGeneral As TD.SandDock.DockControl
    Friend WithEvents pnlNotes As System.Windows.Forms.Panel
    Friend WithEvents pnlNotesSub As System.Windows.Forms.Panel
    Friend WithEvents DraderelRenderer1 As MagnoRenderer
    Friend WithEvents txtDefaultUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtDefaultPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnHelpCenter As System.Windows.Forms.Button
    Friend WithEvents btnDefault As System.Windows.Forms.Button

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConnectionSettings))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtHost = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.txtAuxPort = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtProxyPassword = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtProxyUsername = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtProxyPort = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtProxyAddress = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkProxy = New System.Windows.Forms.CheckBox
        Me.CtrlTextSeparator1 = New ctrlTextSeparator
        Me.CtrlTextSeparator2 = New ctrlTextSeparator
        Me.Label8 = New System.Windows.Forms.Label
        Me.DraderelPanel1 = New DraderelPanel
        Me.rightSandDock = New TD.SandDock.DockContainer
        Me.DockControl1 = New TD.SandDock.DockControl
        Me.tbGeneral = New TD.SandDock.DockControl
        Me.pnlNotes = New System.Windows.Forms.Panel
        Me.pnlNotesSub = New System.Windows.Forms.Panel
        Me.btnDefault = New System.Windows.Forms.Button
        Me.txtDefaultPassword = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtDefaultUsername = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator3 = New ctrlTextSeparator
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.chkAutoConnect = New System.Windows.Forms.CheckBox
        Me.DraderelPanel2 = New DraderelPanel
        Me.btnHelpCenter = New System.Windows.Forms.Button
        Me.DraderelPanel3 = New DraderelPanel
        Me.DraderelRenderer1 = New MagnoRenderer(Me.components)
        Me.DraderelPanel1.SuspendLayout()
        Me.rightSandDock.SuspendLayout()
        Me.DockControl1.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.pnlNotes.SuspendLayout()
        Me.pnlNotesSub.SuspendLayout()
        Me.DraderelPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(11, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Host or IP:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(11, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 233
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(11, 41)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 234
        Me.btnCancel.Text = "&Cancel"
        '
        'txtHost
        '
        Me.txtHost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHost.Location = New System.Drawing.Point(117, 87)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(336, 21)
        Me.txtHost.TabIndex = 237
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(11, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 15)
        Me.Label3.TabIndex = 238
        Me.Label3.Text = "Primary Port:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(117, 118)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(57, 21)
        Me.txtPort.TabIndex = 239
        Me.txtPort.Text = "1988"
        Me.txtPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAuxPort
        '
        Me.txtAuxPort.Location = New System.Drawing.Point(293, 118)
        Me.txtAuxPort.Name = "txtAuxPort"
        Me.txtAuxPort.Size = New System.Drawing.Size(57, 21)
        Me.txtAuxPort.TabIndex = 241
        Me.txtAuxPort.Text = "1989"
        Me.txtAuxPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(212, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 15)
        Me.Label4.TabIndex = 240
        Me.Label4.Text = "Auxiliary Port:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProxyPassword
        '
        Me.txtProxyPassword.Enabled = False
        Me.txtProxyPassword.Location = New System.Drawing.Point(97, 159)
        Me.txtProxyPassword.Name = "txtProxyPassword"
        Me.txtProxyPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtProxyPassword.Size = New System.Drawing.Size(242, 21)
        Me.txtProxyPassword.TabIndex = 246
        Me.txtProxyPassword.Text = ""
        Me.txtProxyPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(12, 158)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 15)
        Me.Label7.TabIndex = 245
        Me.Label7.Text = "Password:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProxyUsername
        '
        Me.txtProxyUsername.Enabled = False
        Me.txtProxyUsername.Location = New System.Drawing.Point(97, 130)
        Me.txtProxyUsername.Name = "txtProxyUsername"
        Me.txtProxyUsername.Size = New System.Drawing.Size(242, 21)
        Me.txtProxyUsername.TabIndex = 244
        Me.txtProxyUsername.Text = ""
        Me.txtProxyUsername.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(12, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 15)
        Me.Label6.TabIndex = 243
        Me.Label6.Text = "Username:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProxyPort
        '
        Me.txtProxyPort.Enabled = False
        Me.txtProxyPort.Location = New System.Drawing.Point(97, 101)
        Me.txtProxyPort.Name = "txtProxyPort"
        Me.txtProxyPort.Size = New System.Drawing.Size(242, 21)
        Me.txtProxyPort.TabIndex = 242
        Me.txtProxyPort.Text = ""
        Me.txtProxyPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(12, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 15)
        Me.Label5.TabIndex = 241
        Me.Label5.Text = "Port:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProxyAddress
        '
        Me.txtProxyAddress.Enabled = False
        Me.txtProxyAddress.Location = New System.Drawing.Point(97, 72)
        Me.txtProxyAddress.Name = "txtProxyAddress"
        Me.txtProxyAddress.Size = New System.Drawing.Size(242, 21)
        Me.txtProxyAddress.TabIndex = 240
        Me.txtProxyAddress.Text = ""
        Me.txtProxyAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(12, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 15)
        Me.Label2.TabIndex = 239
        Me.Label2.Text = "Address:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkProxy
        '
        Me.chkProxy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkProxy.Location = New System.Drawing.Point(12, 36)
        Me.chkProxy.Name = "chkProxy"
        Me.chkProxy.Size = New System.Drawing.Size(319, 24)
        Me.chkProxy.TabIndex = 0
        Me.chkProxy.Text = "Establish connection via proxy"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(11, 11)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Connection"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(453, 16)
        Me.CtrlTextSeparator1.TabIndex = 247
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(12, 12)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Proxy Settings"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(415, 16)
        Me.CtrlTextSeparator2.TabIndex = 248
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(51, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(410, 44)
        Me.Label8.TabIndex = 289
        Me.Label8.Text = "Specify the hostname or IP address of the server to which you would like to conne" & _
            "ct.  The server can be on your network or over the internet."
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.rightSandDock)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = TheDraderelPanelColor.WhiteBox
        Me.DraderelPanel1.Size = New System.Drawing.Size(597, 383)
        Me.DraderelPanel1.TabIndex = 290
        '
        'rightSandDock
        '
        Me.rightSandDock.Controls.Add(Me.DockControl1)
        Me.rightSandDock.Controls.Add(Me.tbGeneral)
        Me.rightSandDock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rightSandDock.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(476, 351, New TD.SandDock.DockControl() {Me.tbGeneral, Me.DockControl1}, Me.tbGeneral)})
        Me.rightSandDock.Location = New System.Drawing.Point(11, 9)
        Me.rightSandDock.Manager = Nothing
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Renderer = New MagnoRenderer.CustomRenderer
        Me.rightSandDock.Sizable = False
        Me.rightSandDock.Size = New System.Drawing.Size(476, 351)
        Me.rightSandDock.TabIndex = 918
        '
        'DockControl1
        '
        Me.DockControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.DockControl1.BorderStyle = TD.SandDock.Rendering.BorderStyle.ThreeDimensional
        Me.DockControl1.Closable = False
        Me.DockControl1.Collapsible = False
        Me.DockControl1.Controls.Add(Me.CtrlTextSeparator2)
        Me.DockControl1.Controls.Add(Me.txtProxyPassword)
        Me.DockControl1.Controls.Add(Me.Label7)
        Me.DockControl1.Controls.Add(Me.txtProxyUsername)
        Me.DockControl1.Controls.Add(Me.Label6)
        Me.DockControl1.Controls.Add(Me.txtProxyPort)
        Me.DockControl1.Controls.Add(Me.Label5)
        Me.DockControl1.Controls.Add(Me.txtProxyAddress)
        Me.DockControl1.Controls.Add(Me.Label2)
        Me.DockControl1.Controls.Add(Me.chkProxy)
        Me.DockControl1.Guid = New System.Guid("e6bc8e55-8de5-404d-9dfb-8c08e3d90048")
        Me.DockControl1.Location = New System.Drawing.Point(0, 25)
        Me.DockControl1.Name = "DockControl1"
        Me.DockControl1.Size = New System.Drawing.Size(476, 303)
        Me.DockControl1.TabImage = CType(resources.GetObject("DockControl1.TabImage"), System.Drawing.Image)
        Me.DockControl1.TabIndex = 2
        Me.DockControl1.Text = "Proxy Settings"
        Me.DockControl1.Visible = False
        '
        'tbGeneral
        '
        Me.tbGeneral.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.tbGeneral.BorderStyle = TD.SandDock.Rendering.BorderStyle.ThreeDimensional
        Me.tbGeneral.Closable = False
        Me.tbGeneral.Collapsible = False
        Me.tbGeneral.Controls.Add(Me.pnlNotes)
        Me.tbGeneral.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.tbGeneral.Location = New System.Drawing.Point(0, 25)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(476, 303)
        Me.tbGeneral.TabImage = CType(resources.GetObject("tbGeneral.TabImage"), System.Drawing.Image)
        Me.tbGeneral.TabIndex = 1
        Me.tbGeneral.Text = "General"
        '
        'pnlNotes
        '
        Me.pnlNotes.Controls.Add(Me.pnlNotesSub)
        Me.pnlNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNotes.Location = New System.Drawing.Point(1, 1)
        Me.pnlNotes.Name = "pnlNotes"
        Me.pnlNotes.Size = New System.Drawing.Size(474, 301)
        Me.pnlNotes.TabIndex = 2
        '
        'pnlNotesSub
        '
        Me.pnlNotesSub.Controls.Add(Me.btnDefault)
        Me.pnlNotesSub.Controls.Add(Me.txtDefaultPassword)
        Me.pnlNotesSub.Controls.Add(Me.Label1)
        Me.pnlNotesSub.Controls.Add(Me.Label10)
        Me.pnlNotesSub.Controls.Add(Me.txtDefaultUsername)
        Me.pnlNotesSub.Controls.Add(Me.Label9)
        Me.pnlNotesSub.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlNotesSub.Controls.Add(Me.PictureBox1)
        Me.pnlNotesSub.Controls.Add(Me.Label3)
        Me.pnlNotesSub.Controls.Add(Me.txtPort)
        Me.pnlNotesSub.Controls.Add(Me.chkAutoConnect)
        Me.pnlNotesSub.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlNotesSub.Controls.Add(Me.Label8)
        Me.pnlNotesSub.Controls.Add(Me.txtHost)
        Me.pnlNotesSub.Controls.Add(Me.txtAuxPort)
        Me.pnlNotesSub.Controls.Add(Me.Label4)
        Me.pnlNotesSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNotesSub.Location = New System.Drawing.Point(0, 0)
        Me.pnlNotesSub.Name = "pnlNotesSub"
        Me.pnlNotesSub.Size = New System.Drawing.Size(474, 301)
        Me.pnlNotesSub.TabIndex = 1
        '
        'btnDefault
        '
        Me.btnDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDefault.Location = New System.Drawing.Point(378, 117)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.TabIndex = 297
        Me.btnDefault.Text = "&Default"
        '
        'txtDefaultPassword
        '
        Me.txtDefaultPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefaultPassword.Enabled = False
        Me.txtDefaultPassword.Location = New System.Drawing.Point(117, 249)
        Me.txtDefaultPassword.Name = "txtDefaultPassword"
        Me.txtDefaultPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDefaultPassword.Size = New System.Drawing.Size(280, 21)
        Me.txtDefaultPassword.TabIndex = 295
        Me.txtDefaultPassword.Text = ""
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(11, 252)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(127, 15)
        Me.Label10.TabIndex = 294
        Me.Label10.Text = "Default password:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDefaultUsername
        '
        Me.txtDefaultUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefaultUsername.Enabled = False
        Me.txtDefaultUsername.Location = New System.Drawing.Point(117, 220)
        Me.txtDefaultUsername.Name = "txtDefaultUsername"
        Me.txtDefaultUsername.Size = New System.Drawing.Size(280, 21)
        Me.txtDefaultUsername.TabIndex = 293
        Me.txtDefaultUsername.Text = ""
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(11, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 15)
        Me.Label9.TabIndex = 292
        Me.Label9.Text = "Default username:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(11, 165)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "Default Login Settings"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(453, 16)
        Me.CtrlTextSeparator3.TabIndex = 291
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 35)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 290
        Me.PictureBox1.TabStop = False
        '
        'chkAutoConnect
        '
        Me.chkAutoConnect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAutoConnect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAutoConnect.Location = New System.Drawing.Point(11, 188)
        Me.chkAutoConnect.Name = "chkAutoConnect"
        Me.chkAutoConnect.Size = New System.Drawing.Size(382, 22)
        Me.chkAutoConnect.TabIndex = 296
        Me.chkAutoConnect.Text = "Automatically &log on to the server when this program starts"
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.DraderelPanel2.Controls.Add(Me.btnHelpCenter)
        Me.DraderelPanel2.Controls.Add(Me.DraderelPanel3)
        Me.DraderelPanel2.Controls.Add(Me.btnCancel)
        Me.DraderelPanel2.Controls.Add(Me.btnOK)
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DraderelPanel2.Location = New System.Drawing.Point(500, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelColorMode = TheDraderelPanelColor.NavigationColor
        Me.DraderelPanel2.Size = New System.Drawing.Size(97, 383)
        Me.DraderelPanel2.TabIndex = 291
        '
        'btnHelpCenter
        '
        Me.btnHelpCenter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHelpCenter.Location = New System.Drawing.Point(11, 84)
        Me.btnHelpCenter.Name = "btnHelpCenter"
        Me.btnHelpCenter.TabIndex = 238
        Me.btnHelpCenter.Text = "&Help"
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.DraderelPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelColorMode = TheDraderelPanelColor.RightThinVDark
        Me.DraderelPanel3.Size = New System.Drawing.Size(1, 383)
        Me.DraderelPanel3.TabIndex = 236
        '
        'DraderelRenderer1
        '
        Me.DraderelRenderer1.CurrentDockContainer = Me.rightSandDock
        Me.DraderelRenderer1.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'frmConnectionSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(597, 383)
        Me.Controls.Add(Me.DraderelPanel2)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConnectionSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Connection Settings"
        Me.DraderelPanel1.ResumeLayout(False)
        Me.rightSandDock.ResumeLayout(False)
        Me.DockControl1.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.pnlNotes.ResumeLayout(False)
        Me.pnlNotesSub.ResumeLayout(False)
        Me.DraderelPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
