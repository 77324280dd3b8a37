<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSendMail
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents MagnoPanel2 As MagnoPanel
    Friend WithEvents MagnoPanel3 As MagnoPanel
    Friend WithEvents btnCancel As DraderelButton
    Friend WithEvents btnSend As DraderelButton
    Friend WithEvents btnFrom As DraderelButton
    Friend WithEvents btnTo As DraderelButton
    Friend WithEvents lstAttachments As DraderelBoxCollection
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSendMail))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTo = New System.Windows.Forms.TextBox()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.txtBody = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MagnoPanel1 = New FendeTix.MagnoPanel()
        Me.btnFrom = New FendeTix.DraderelButton()
        Me.btnTo = New FendeTix.DraderelButton()
        Me.lstAttachments = New FendeTix.DraderelBoxCollection()
        Me.MagnoPanel2 = New FendeTix.MagnoPanel()
        Me.btnCancel = New FendeTix.DraderelButton()
        Me.btnSend = New FendeTix.DraderelButton()
        Me.MagnoPanel3 = New FendeTix.MagnoPanel()
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(15, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Subject:"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(15, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "To:"
        '
        'txtSubject
        '
        Me.txtSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubject.Location = New System.Drawing.Point(93, 13)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(414, 20)
        Me.txtSubject.TabIndex = 2
        Me.txtSubject.Text = ""
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(15, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "From:"
        '
        'txtTo
        '
        Me.txtTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTo.Location = New System.Drawing.Point(93, 45)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(383, 20)
        Me.txtTo.TabIndex = 4
        Me.txtTo.Text = ""
        '
        'txtFrom
        '
        Me.txtFrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFrom.Location = New System.Drawing.Point(93, 76)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(383, 20)
        Me.txtFrom.TabIndex = 5
        Me.txtFrom.Text = ""
        '
        'txtBody
        '
        Me.txtBody.AcceptsReturn = True
        Me.txtBody.AcceptsTab = True
        Me.txtBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBody.Location = New System.Drawing.Point(93, 116)
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBody.Size = New System.Drawing.Size(414, 230)
        Me.txtBody.TabIndex = 6
        Me.txtBody.Text = ""
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(15, 369)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Attachments:"
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.White
        Me.MagnoPanel1.Controls.Add(Me.btnFrom)
        Me.MagnoPanel1.Controls.Add(Me.btnTo)
        Me.MagnoPanel1.Controls.Add(Me.lstAttachments)
        Me.MagnoPanel1.Controls.Add(Me.txtTo)
        Me.MagnoPanel1.Controls.Add(Me.Label4)
        Me.MagnoPanel1.Controls.Add(Me.txtSubject)
        Me.MagnoPanel1.Controls.Add(Me.Label1)
        Me.MagnoPanel1.Controls.Add(Me.txtBody)
        Me.MagnoPanel1.Controls.Add(Me.Label3)
        Me.MagnoPanel1.Controls.Add(Me.txtFrom)
        Me.MagnoPanel1.Controls.Add(Me.Label2)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.Custom
        Me.MagnoPanel1.Size = New System.Drawing.Size(524, 399)
        Me.MagnoPanel1.TabIndex = 9
        '
        'btnFrom
        '
        Me.btnFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFrom.ButtonImage = CType(resources.GetObject("btnFrom.ButtonImage"), System.Drawing.Image)
        Me.btnFrom.DropDown = False
        Me.btnFrom.DropDownContextMenu = Nothing
        Me.btnFrom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFrom.Location = New System.Drawing.Point(484, 76)
        Me.btnFrom.Name = "btnFrom"
        Me.btnFrom.Size = New System.Drawing.Size(23, 20)
        Me.btnFrom.TabIndex = 10
        Me.btnFrom.Text = "..."
        '
        'btnTo
        '
        Me.btnTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTo.ButtonImage = CType(resources.GetObject("btnTo.ButtonImage"), System.Drawing.Image)
        Me.btnTo.DropDown = False
        Me.btnTo.DropDownContextMenu = Nothing
        Me.btnTo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTo.Location = New System.Drawing.Point(484, 44)
        Me.btnTo.Name = "btnTo"
        Me.btnTo.Size = New System.Drawing.Size(23, 20)
        Me.btnTo.TabIndex = 9
        Me.btnTo.Text = "..."
        '
        'lstAttachments
        '
        Me.lstAttachments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAttachments.ItemAllowAdd = False
        Me.lstAttachments.ItemAllowEdit = False
        Me.lstAttachments.ItemDelete = True
        Me.lstAttachments.ItemEnableScrolling = True
        Me.lstAttachments.ItemImage = CType(resources.GetObject("lstAttachments.ItemImage"), System.Drawing.Image)
        Me.lstAttachments.ItemMaximum = 1024
        Me.lstAttachments.Location = New System.Drawing.Point(93, 365)
        Me.lstAttachments.Name = "lstAttachments"
        Me.lstAttachments.Size = New System.Drawing.Size(414, 22)
        Me.lstAttachments.TabIndex = 8
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.btnCancel)
        Me.MagnoPanel2.Controls.Add(Me.btnSend)
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel3)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.MagnoPanel2.Location = New System.Drawing.Point(524, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.Blue_Blue
        Me.MagnoPanel2.Size = New System.Drawing.Size(96, 399)
        Me.MagnoPanel2.TabIndex = 10
        '
        'btnCancel
        '
        Me.btnCancel.DropDown = False
        Me.btnCancel.DropDownContextMenu = Nothing
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(9, 43)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSend
        '
        Me.btnSend.ButtonImage = CType(resources.GetObject("btnSend.ButtonImage"), System.Drawing.Image)
        Me.btnSend.DropDown = False
        Me.btnSend.DropDownContextMenu = Nothing
        Me.btnSend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSend.Location = New System.Drawing.Point(9, 12)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.TabIndex = 1
        Me.btnSend.Text = "&Send"
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = FendeTix.TheMagnoPanelColor.Blue
        Me.MagnoPanel3.Size = New System.Drawing.Size(1, 399)
        Me.MagnoPanel3.TabIndex = 0
        '
        'frmSendMail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(620, 399)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSendMail"
        Me.Text = "Send to Email Recipient"
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
