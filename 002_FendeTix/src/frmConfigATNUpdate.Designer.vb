<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigATNUpdate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtARNBody As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtARNSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtARNBody = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtARNSubject = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtARNBody
        '
        Me.txtARNBody.AcceptsReturn = True
        Me.txtARNBody.AcceptsTab = True
        Me.txtARNBody.Location = New System.Drawing.Point(9, 76)
        Me.txtARNBody.Multiline = True
        Me.txtARNBody.Name = "txtARNBody"
        Me.txtARNBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtARNBody.Size = New System.Drawing.Size(416, 166)
        Me.txtARNBody.TabIndex = 107
        Me.txtARNBody.Text = ""
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(9, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(415, 17)
        Me.Label9.TabIndex = 105
        Me.Label9.Text = "Email Body:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtARNSubject
        '
        Me.txtARNSubject.Location = New System.Drawing.Point(9, 29)
        Me.txtARNSubject.Name = "txtARNSubject"
        Me.txtARNSubject.Size = New System.Drawing.Size(416, 20)
        Me.txtARNSubject.TabIndex = 106
        Me.txtARNSubject.Text = ""
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(9, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(415, 17)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "Email Subject Line:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(270, 305)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 109
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(350, 305)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 108
        Me.btnCancel.Text = "&Cancel"
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Location = New System.Drawing.Point(9, 251)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(416, 45)
        Me.Label11.TabIndex = 110
        Me.Label11.Text = "In the above fields, use the keywords [ACTIONHISTORY], [TECHNICIAN], [ID], [SUMMA" & _
            "RY], [DESCRIPTION], [REQUESTER], [LOCATION], [DEPARTMENT], [PRIORITY], and [DATEA" & _
            "SSIGNED] to represent their respective values."
        '
        'frmConfigATNUpdate
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(437, 340)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtARNBody)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtARNSubject)
        Me.Controls.Add(Me.Label8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigATNUpdate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Configure Update Notification Settings"
        Me.ResumeLayout(False)

    End Sub

End Class
