<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DatePickerDialog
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

    Friend WithEvents monthCalendar As System.Windows.Forms.MonthCalendar
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkTime As System.Windows.Forms.CheckBox
    Friend WithEvents txtTime As System.Windows.Forms.DateTimePicker

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
        Me.monthCalendar = New System.Windows.Forms.MonthCalendar
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtTime = New System.Windows.Forms.DateTimePicker
        Me.chkTime = New System.Windows.Forms.CheckBox
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.DraderelPanel2 = New FendeTix.DraderelPanel
        Me.DraderelPanel3 = New FendeTix.DraderelPanel
        Me.DraderelPanel1.SuspendLayout()
        Me.DraderelPanel3.SuspendLayout()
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
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(13, 9)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(13, 39)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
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
        Me.chkTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTime.Location = New System.Drawing.Point(9, 169)
        Me.chkTime.Name = "chkTime"
        Me.chkTime.Size = New System.Drawing.Size(178, 24)
        Me.chkTime.TabIndex = 226
        Me.chkTime.Text = "&Specify Time"
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DraderelPanel1.Controls.Add(Me.DraderelPanel2)
        Me.DraderelPanel1.Controls.Add(Me.btnOK)
        Me.DraderelPanel1.Controls.Add(Me.btnCancel)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.DraderelPanel1.Location = New System.Drawing.Point(250, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel1.Size = New System.Drawing.Size(100, 225)
        Me.DraderelPanel1.TabIndex = 227
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel2.Size = New System.Drawing.Size(1, 225)
        Me.DraderelPanel2.TabIndex = 3
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.DraderelPanel3.Controls.Add(Me.txtTime)
        Me.DraderelPanel3.Controls.Add(Me.chkTime)
        Me.DraderelPanel3.Controls.Add(Me.monthCalendar)
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.DraderelPanel3.Size = New System.Drawing.Size(250, 225)
        Me.DraderelPanel3.TabIndex = 228
        '
        'DatePickerDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(350, 225)
        Me.ControlBox = False
        Me.Controls.Add(Me.DraderelPanel3)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DatePickerDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Select Date"
        Me.DraderelPanel1.ResumeLayout(False)
        Me.DraderelPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DraderelPanel1 As DraderelPanel
    Friend WithEvents DraderelPanel2 As DraderelPanel
    Friend WithEvents DraderelPanel3 As DraderelPanel

End Class
