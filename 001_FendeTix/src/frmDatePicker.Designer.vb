Partial Public Class frmDatePicker
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents monthCalendar As System.Windows.Forms.MonthCalendar
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkTime As System.Windows.Forms.CheckBox
    Friend WithEvents txtTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel2 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel3 As FendeTix.MagnoPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.monthCalendar = New System.Windows.Forms.MonthCalendar
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtTime = New System.Windows.Forms.DateTimePicker
        Me.chkTime = New System.Windows.Forms.CheckBox
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.MagnoPanel3 = New FendeTix.MagnoPanel
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'monthCalendar
        '
        Me.monthCalendar.Location = New System.Drawing.Point(9, 7)
        Me.monthCalendar.Name = "monthCalendar"
        Me.monthCalendar.TabIndex = 0
        Me.monthCalendar.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(13, 9)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(13, 39)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'txtTime
        '
        Me.txtTime.CustomFormat = ""
        Me.txtTime.Enabled = False
        Me.txtTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.txtTime.Location = New System.Drawing.Point(11, 195)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.ShowUpDown = True
        Me.txtTime.Size = New System.Drawing.Size(178, 20)
        Me.txtTime.TabIndex = 225
        Me.txtTime.Value = New Date(2004, 4, 7, 12, 0, 0, 0)
        '
        'chkTime
        '
        Me.chkTime.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkTime.Location = New System.Drawing.Point(9, 169)
        Me.chkTime.Name = "chkTime"
        Me.chkTime.Size = New System.Drawing.Size(178, 24)
        Me.chkTime.TabIndex = 226
        Me.chkTime.Text = "&Specify Time"
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel2)
        Me.MagnoPanel1.Controls.Add(Me.btnOK)
        Me.MagnoPanel1.Controls.Add(Me.btnCancel)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.MagnoPanel1.Location = New System.Drawing.Point(197, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.FromColorTable
        Me.MagnoPanel1.Size = New System.Drawing.Size(100, 225)
        Me.MagnoPanel1.TabIndex = 227
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.FromThemeBorder
        Me.MagnoPanel2.Size = New System.Drawing.Size(1, 225)
        Me.MagnoPanel2.TabIndex = 3
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.MagnoPanel3.Controls.Add(Me.txtTime)
        Me.MagnoPanel3.Controls.Add(Me.chkTime)
        Me.MagnoPanel3.Controls.Add(Me.monthCalendar)
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = FendeTix.TheMagnoPanelColor.FromBackgroundColorTable
        Me.MagnoPanel3.Size = New System.Drawing.Size(197, 225)
        Me.MagnoPanel3.TabIndex = 228
        '
        'frmDatePicker
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(297, 225)
        Me.ControlBox = False
        Me.Controls.Add(Me.MagnoPanel3)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatePicker"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Select Date"
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
