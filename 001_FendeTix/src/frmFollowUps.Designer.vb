Partial Class frmFollowUps
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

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
    Friend WithEvents pnlMain As MagnoPanel
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents CtrlSeparator_Standard2 As ctrlSeparator
    Friend WithEvents pnlStatus As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lstFollowUps As ListViewDoubleBuffered
    Friend WithEvents colFollowUpID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFollowUpSummary As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFollowUpWorkOrderID As System.Windows.Forms.ColumnHeader
    Friend WithEvents collFollowUpDateDispatched As System.Windows.Forms.ColumnHeader
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlMain = New MagnoPanel
        Me.MagnoPanel1 = New MagnoPanel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.CtrlSeparator_Standard2 = New ctrlSeparator
        Me.lblFilter = New System.Windows.Forms.Label
        Me.txtFilter = New System.Windows.Forms.TextBox
        Me.btnDetails = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnlStatus = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lstFollowUps = New FendeTix.ListViewDoubleBuffered
        Me.colFollowUpID = New System.Windows.Forms.ColumnHeader
        Me.colFollowUpSummary = New System.Windows.Forms.ColumnHeader
        Me.colFollowUpWorkOrderID = New System.Windows.Forms.ColumnHeader
        Me.collFollowUpDateDispatched = New System.Windows.Forms.ColumnHeader
        Me.pnlMain.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMain.Controls.Add(Me.MagnoPanel1)
        Me.pnlMain.Controls.Add(Me.lblFilter)
        Me.pnlMain.Controls.Add(Me.txtFilter)
        Me.pnlMain.Controls.Add(Me.btnDetails)
        Me.pnlMain.Controls.Add(Me.btnClose)
        Me.pnlMain.Controls.Add(Me.pnlStatus)
        Me.pnlMain.Controls.Add(Me.lstFollowUps)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.PanelColorMode = FendeTix.TheMagnoPanelColor.OutlookNavItems
        Me.pnlMain.PanelEnableGlass = False
        Me.pnlMain.PanelRedrawLabels = False
        Me.pnlMain.PanelUseGradient = False
        Me.pnlMain.Size = New System.Drawing.Size(720, 408)
        Me.pnlMain.TabIndex = 13
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.lblTitle)
        Me.MagnoPanel1.Controls.Add(Me.CtrlSeparator_Standard2)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.Olive
        Me.MagnoPanel1.PanelEnableGlass = True
        Me.MagnoPanel1.PanelRedrawLabels = True
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(720, 35)
        Me.MagnoPanel1.TabIndex = 19
        '
        'lblTitle
        '
        Me.lblTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(358, 23)
        Me.lblTitle.TabIndex = 9
        Me.lblTitle.Text = "Manage Follow-ups"
        '
        'CtrlSeparator_Standard2
        '
        Me.CtrlSeparator_Standard2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator_Standard2.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.CtrlSeparator_Standard2.Location = New System.Drawing.Point(-9, 27)
        Me.CtrlSeparator_Standard2.Name = "CtrlSeparator_Standard2"
        Me.CtrlSeparator_Standard2.Size = New System.Drawing.Size(759, 14)
        Me.CtrlSeparator_Standard2.TabIndex = 11
        '
        'lblFilter
        '
        Me.lblFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFilter.Location = New System.Drawing.Point(10, 46)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(36, 17)
        Me.lblFilter.TabIndex = 16
        Me.lblFilter.Text = "&Filter:"
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.Location = New System.Drawing.Point(52, 44)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(658, 20)
        Me.txtFilter.TabIndex = 15
        '
        'btnDetails
        '
        Me.btnDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDetails.Enabled = False
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDetails.Location = New System.Drawing.Point(634, 71)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(75, 23)
        Me.btnDetails.TabIndex = 14
        Me.btnDetails.Text = "&Details"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(634, 102)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "&Close"
        '
        'pnlStatus
        '
        Me.pnlStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlStatus.Controls.Add(Me.lblStatus)
        Me.pnlStatus.Location = New System.Drawing.Point(11, 95)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(615, 302)
        Me.pnlStatus.TabIndex = 18
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.Location = New System.Drawing.Point(192, 140)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(231, 39)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Retrieving follow-ups..."
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lstFollowUps
        '
        Me.lstFollowUps.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFollowUps.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFollowUpID, Me.colFollowUpSummary, Me.colFollowUpWorkOrderID, Me.collFollowUpDateDispatched})
        Me.lstFollowUps.FullRowSelect = True
        Me.lstFollowUps.GridLines = True
        Me.lstFollowUps.HideSelection = False
        Me.lstFollowUps.Location = New System.Drawing.Point(10, 72)
        Me.lstFollowUps.MultiSelect = False
        Me.lstFollowUps.Name = "lstFollowUps"
        Me.lstFollowUps.Size = New System.Drawing.Size(618, 327)
        Me.lstFollowUps.TabIndex = 311
        Me.lstFollowUps.UseCompatibleStateImageBehavior = False
        Me.lstFollowUps.View = System.Windows.Forms.View.Details
        '
        'colFollowUpID
        '
        Me.colFollowUpID.Text = "Follow-Up ID"
        Me.colFollowUpID.Width = 80
        '
        'colFollowUpSummary
        '
        Me.colFollowUpSummary.Text = "Follow-Up Summary"
        Me.colFollowUpSummary.Width = 250
        '
        'colFollowUpWorkOrderID
        '
        Me.colFollowUpWorkOrderID.Text = "Work Order ID"
        Me.colFollowUpWorkOrderID.Width = 100
        '
        'collFollowUpDateDispatched
        '
        Me.collFollowUpDateDispatched.Text = "Date Dispatched"
        Me.collFollowUpDateDispatched.Width = 119
        '
        'frmFollowUps
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(720, 408)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFollowUps"
        Me.Text = "Manage Follow-ups"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.MagnoPanel1.ResumeLayout(False)
        Me.pnlStatus.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
