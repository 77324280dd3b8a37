<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AttachmentLinkDialog
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AttachmentLinkDialog))
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstLinkType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtLinkLocation = New System.Windows.Forms.TextBox
        Me.btnGetLink = New DraderelButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(12, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Link type:"
        '
        'lstLinkType
        '
        Me.lstLinkType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstLinkType.Items.AddRange(New Object() {"Link to local or remote file", "Link to folder or network share", "Link to file or web page on the internet"})
        Me.lstLinkType.Location = New System.Drawing.Point(93, 69)
        Me.lstLinkType.Name = "lstLinkType"
        Me.lstLinkType.Size = New System.Drawing.Size(368, 21)
        Me.lstLinkType.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(12, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Location:"
        '
        'txtLinkLocation
        '
        Me.txtLinkLocation.Location = New System.Drawing.Point(93, 106)
        Me.txtLinkLocation.Name = "txtLinkLocation"
        Me.txtLinkLocation.Size = New System.Drawing.Size(339, 20)
        Me.txtLinkLocation.TabIndex = 3
        Me.txtLinkLocation.Text = ""
        '
        'btnGetLink
        '
        Me.btnGetLink.ButtonImage = CType(resources.GetObject("btnGetLink.ButtonImage"), System.Drawing.Image)
        Me.btnGetLink.DropDown = False
        Me.btnGetLink.DropDownContextMenu = Nothing
        Me.btnGetLink.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetLink.Location = New System.Drawing.Point(438, 106)
        Me.btnGetLink.Name = "btnGetLink"
        Me.btnGetLink.Size = New System.Drawing.Size(23, 20)
        Me.btnGetLink.TabIndex = 8
        Me.btnGetLink.Text = "..."
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(61, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(398, 34)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "You can link to a file or directory on this computer, a remote computer, or even " & _
            "the Internet.  First, specify the link type, and then its location."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(303, 144)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "&Add"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(386, 144)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "&Cancel"
        '
        'AttachmentLinkDialog
        '
        Me.AcceptButton = Me.btnAdd
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(479, 184)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnGetLink)
        Me.Controls.Add(Me.txtLinkLocation)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstLinkType)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AttachmentLinkDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Insert Link"
        Me.ResumeLayout(False)

    End Sub
#End Region

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstLinkType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtLinkLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnGetLink As DraderelButton

End Class
