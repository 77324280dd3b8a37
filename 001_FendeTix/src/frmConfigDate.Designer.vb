Partial Class frmConfigDate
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
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkRangeOfDates As System.Windows.Forms.RadioButton
    Friend WithEvents lstDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lstDateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkDontRemember As System.Windows.Forms.RadioButton
    Friend WithEvents chkPastMonth As System.Windows.Forms.RadioButton
    Friend WithEvents chkPastWeek As System.Windows.Forms.RadioButton
    Friend WithEvents chkPastYear As System.Windows.Forms.RadioButton
    Friend WithEvents pnlMain As FendeTix.MagnoPanel
    Friend WithEvents pnl3 As System.Windows.Forms.Panel
    Friend WithEvents chkSpecificDate As System.Windows.Forms.RadioButton
    Friend WithEvents pnl2 As System.Windows.Forms.Panel
    Friend WithEvents pnl1 As System.Windows.Forms.Panel

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.pnlMain = New FendeTix.MagnoPanel
        Me.pnl1 = New System.Windows.Forms.Panel
        Me.pnl2 = New System.Windows.Forms.Panel
        Me.pnl3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstDateTo = New System.Windows.Forms.DateTimePicker
        Me.lstDateFrom = New System.Windows.Forms.DateTimePicker
        Me.chkRangeOfDates = New System.Windows.Forms.RadioButton
        Me.lstDate = New System.Windows.Forms.DateTimePicker
        Me.chkSpecificDate = New System.Windows.Forms.RadioButton
        Me.chkPastYear = New System.Windows.Forms.RadioButton
        Me.chkPastWeek = New System.Windows.Forms.RadioButton
        Me.chkPastMonth = New System.Windows.Forms.RadioButton
        Me.chkDontRemember = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.MagnoPanel1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(76, Byte), CType(76, Byte), CType(76, Byte))
        Me.MagnoPanel1.Controls.Add(Me.pnlMain)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel1.DockPadding.All = 1
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.Default
        Me.MagnoPanel1.Size = New System.Drawing.Size(188, 271)
        Me.MagnoPanel1.TabIndex = 2
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnl1)
        Me.pnlMain.Controls.Add(Me.pnl2)
        Me.pnlMain.Controls.Add(Me.pnl3)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.lstDateTo)
        Me.pnlMain.Controls.Add(Me.lstDateFrom)
        Me.pnlMain.Controls.Add(Me.chkRangeOfDates)
        Me.pnlMain.Controls.Add(Me.lstDate)
        Me.pnlMain.Controls.Add(Me.chkSpecificDate)
        Me.pnlMain.Controls.Add(Me.chkPastYear)
        Me.pnlMain.Controls.Add(Me.chkPastWeek)
        Me.pnlMain.Controls.Add(Me.chkPastMonth)
        Me.pnlMain.Controls.Add(Me.chkDontRemember)
        Me.pnlMain.Controls.Add(Me.btnCancel)
        Me.pnlMain.Controls.Add(Me.btnOK)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.DockPadding.All = 1
        Me.pnlMain.Location = New System.Drawing.Point(1, 1)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.PanelColorMode = TheMagnoPanelColor.None
        Me.pnlMain.Size = New System.Drawing.Size(186, 269)
        Me.pnlMain.TabIndex = 3
        '
        'pnl1
        '
        Me.pnl1.Location = New System.Drawing.Point(153, 131)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(22, 16)
        Me.pnl1.TabIndex = 17
        '
        'pnl2
        '
        Me.pnl2.Location = New System.Drawing.Point(153, 182)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(22, 16)
        Me.pnl2.TabIndex = 16
        '
        'pnl3
        '
        Me.pnl3.Location = New System.Drawing.Point(153, 207)
        Me.pnl3.Name = "pnl3"
        Me.pnl3.Size = New System.Drawing.Size(22, 16)
        Me.pnl3.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(31, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 14)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "to"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(31, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 14)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "from"
        '
        'lstDateTo
        '
        Me.lstDateTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDateTo.Enabled = False
        Me.lstDateTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.lstDateTo.Location = New System.Drawing.Point(64, 205)
        Me.lstDateTo.Name = "lstDateTo"
        Me.lstDateTo.Size = New System.Drawing.Size(113, 20)
        Me.lstDateTo.TabIndex = 11
        '
        'lstDateFrom
        '
        Me.lstDateFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDateFrom.Enabled = False
        Me.lstDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.lstDateFrom.Location = New System.Drawing.Point(64, 180)
        Me.lstDateFrom.Name = "lstDateFrom"
        Me.lstDateFrom.Size = New System.Drawing.Size(113, 20)
        Me.lstDateFrom.TabIndex = 10
        '
        'chkRangeOfDates
        '
        Me.chkRangeOfDates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRangeOfDates.Location = New System.Drawing.Point(12, 153)
        Me.chkRangeOfDates.Name = "chkRangeOfDates"
        Me.chkRangeOfDates.Size = New System.Drawing.Size(178, 24)
        Me.chkRangeOfDates.TabIndex = 9
        Me.chkRangeOfDates.Text = "Range of dates:"
        '
        'lstDate
        '
        Me.lstDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDate.Enabled = False
        Me.lstDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.lstDate.Location = New System.Drawing.Point(30, 129)
        Me.lstDate.Name = "lstDate"
        Me.lstDate.Size = New System.Drawing.Size(147, 20)
        Me.lstDate.TabIndex = 8
        '
        'chkSpecificDate
        '
        Me.chkSpecificDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSpecificDate.Location = New System.Drawing.Point(12, 102)
        Me.chkSpecificDate.Name = "chkSpecificDate"
        Me.chkSpecificDate.Size = New System.Drawing.Size(178, 24)
        Me.chkSpecificDate.TabIndex = 7
        Me.chkSpecificDate.Text = "Specific date:"
        '
        'chkPastYear
        '
        Me.chkPastYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPastYear.Location = New System.Drawing.Point(12, 78)
        Me.chkPastYear.Name = "chkPastYear"
        Me.chkPastYear.Size = New System.Drawing.Size(178, 24)
        Me.chkPastYear.TabIndex = 6
        Me.chkPastYear.Text = "Within the past year"
        '
        'chkPastWeek
        '
        Me.chkPastWeek.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPastWeek.Location = New System.Drawing.Point(12, 30)
        Me.chkPastWeek.Name = "chkPastWeek"
        Me.chkPastWeek.Size = New System.Drawing.Size(178, 24)
        Me.chkPastWeek.TabIndex = 5
        Me.chkPastWeek.Text = "Within the past week"
        '
        'chkPastMonth
        '
        Me.chkPastMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPastMonth.Location = New System.Drawing.Point(12, 54)
        Me.chkPastMonth.Name = "chkPastMonth"
        Me.chkPastMonth.Size = New System.Drawing.Size(178, 24)
        Me.chkPastMonth.TabIndex = 4
        Me.chkPastMonth.Text = "Within the past month"
        '
        'chkDontRemember
        '
        Me.chkDontRemember.Checked = True
        Me.chkDontRemember.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDontRemember.Location = New System.Drawing.Point(12, 6)
        Me.chkDontRemember.Name = "chkDontRemember"
        Me.chkDontRemember.Size = New System.Drawing.Size(178, 24)
        Me.chkDontRemember.TabIndex = 3
        Me.chkDontRemember.TabStop = True
        Me.chkDontRemember.Text = "Don't remember"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(122, 237)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(55, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(61, 237)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(55, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        '
        'frmConfigDate
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(188, 271)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigDate"
        Me.ShowInTaskbar = False
        Me.Text = "frmConfigDate"
        Me.MagnoPanel1.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
