<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TimePicker
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstHourDay = New System.Windows.Forms.ComboBox()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtBg = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lstHourDay
        '
        Me.lstHourDay.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lstHourDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstHourDay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lstHourDay.FormattingEnabled = True
        Me.lstHourDay.Items.AddRange(New Object() {"Minute(s)", "Hour(s)", "Day(s)"})
        Me.lstHourDay.Location = New System.Drawing.Point(567, 122)
        Me.lstHourDay.Name = "lstHourDay"
        Me.lstHourDay.Size = New System.Drawing.Size(72, 21)
        Me.lstHourDay.TabIndex = 0
        '
        'txtAmount
        '
        Me.txtAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAmount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAmount.Location = New System.Drawing.Point(7, 126)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(554, 13)
        Me.txtAmount.TabIndex = 1
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBg
        '
        Me.txtBg.BackColor = System.Drawing.SystemColors.Window
        Me.txtBg.Location = New System.Drawing.Point(0, 0)
        Me.txtBg.Multiline = True
        Me.txtBg.Name = "txtBg"
        Me.txtBg.ReadOnly = True
        Me.txtBg.Size = New System.Drawing.Size(640, 266)
        Me.txtBg.TabIndex = 2
        '
        'TimePicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lstHourDay)
        Me.Controls.Add(Me.txtBg)
        Me.Name = "TimePicker"
        Me.Size = New System.Drawing.Size(640, 266)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstHourDay As System.Windows.Forms.ComboBox
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtBg As System.Windows.Forms.TextBox

End Class
