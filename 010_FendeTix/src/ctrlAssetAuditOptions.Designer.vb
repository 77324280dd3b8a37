Partial Class ctrlAssetAuditOptions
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

    Friend WithEvents CtrlAssetDivider1 As FendeTix.ctrlAssetDivider
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIPhostname As System.Windows.Forms.TextBox
    Friend WithEvents chkKeepUpToDate As System.Windows.Forms.CheckBox
    Friend WithEvents btnAuditNow As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtrlAssetDivider1 = New FendeTix.ctrlAssetDivider()
        Me.chkKeepUpToDate = New System.Windows.Forms.CheckBox()
        Me.txtIPhostname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAuditNow = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CtrlAssetDivider1
        '
        Me.CtrlAssetDivider1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlAssetDivider1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlAssetDivider1.Name = "CtrlAssetDivider1"
        Me.CtrlAssetDivider1.Size = New System.Drawing.Size(382, 23)
        Me.CtrlAssetDivider1.TabIndex = 11
        Me.CtrlAssetDivider1.Title = "Options"
        '
        'chkKeepUpToDate
        '
        Me.chkKeepUpToDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkKeepUpToDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkKeepUpToDate.Location = New System.Drawing.Point(0, 57)
        Me.chkKeepUpToDate.Name = "chkKeepUpToDate"
        Me.chkKeepUpToDate.Size = New System.Drawing.Size(379, 55)
        Me.chkKeepUpToDate.TabIndex = 15
        Me.chkKeepUpToDate.Text = "Automatically keep the audited information for this workstation up to date."
        '
        'txtIPhostname
        '
        Me.txtIPhostname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIPhostname.Location = New System.Drawing.Point(159, 29)
        Me.txtIPhostname.Name = "txtIPhostname"
        Me.txtIPhostname.Size = New System.Drawing.Size(217, 20)
        Me.txtIPhostname.TabIndex = 17
        Me.txtIPhostname.Text = ""
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(0, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 29)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Map this asset to the following IP address or host name:"
        '
        'btnAuditNow
        '
        Me.btnAuditNow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAuditNow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAuditNow.Location = New System.Drawing.Point(274, 110)
        Me.btnAuditNow.Name = "btnAuditNow"
        Me.btnAuditNow.Size = New System.Drawing.Size(102, 23)
        Me.btnAuditNow.TabIndex = 19
        Me.btnAuditNow.Text = "&Audit Now"
        '
        'ctrlAssetAuditOptions
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.btnAuditNow)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtIPhostname)
        Me.Controls.Add(Me.chkKeepUpToDate)
        Me.Controls.Add(Me.CtrlAssetDivider1)
        Me.Name = "ctrlAssetAuditOptions"
        Me.Size = New System.Drawing.Size(382, 170)
        Me.ResumeLayout(False)

    End Sub

End Class
