<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFollowUp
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbFollowUp = New System.Windows.Forms.TabPage()
        Me.txtFollowUpDispatched = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFollowUpMessage = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFollowUpSubject = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFollowUpID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbWo = New System.Windows.Forms.TabPage()
        Me.txtWoTechnicians = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtWoRequester = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtWoResolution = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtWoDescription = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtWoSummary = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtWoID = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.tbFollowUp.SuspendLayout()
        Me.tbWo.SuspendLayout()
        Me.SuspendLayout()
        Me.TabControl1.Controls.Add(Me.tbFollowUp)
        Me.TabControl1.Controls.Add(Me.tbWo)
        Me.TabControl1.Location = New System.Drawing.Point(5, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(424, 413)
        Me.TabControl1.TabIndex = 1
        Me.tbFollowUp.Controls.Add(Me.txtFollowUpDispatched)
        Me.tbFollowUp.Controls.Add(Me.Label8)
        Me.tbFollowUp.Controls.Add(Me.txtFollowUpMessage)
        Me.tbFollowUp.Controls.Add(Me.Label3)
        Me.tbFollowUp.Controls.Add(Me.txtFollowUpSubject)
        Me.tbFollowUp.Controls.Add(Me.Label2)
        Me.tbFollowUp.Controls.Add(Me.txtFollowUpID)
        Me.tbFollowUp.Controls.Add(Me.Label1)
        Me.tbFollowUp.Location = New System.Drawing.Point(4, 22)
        Me.tbFollowUp.Name = "tbFollowUp"
        Me.tbFollowUp.Size = New System.Drawing.Size(416, 387)
        Me.tbFollowUp.TabIndex = 0
        Me.tbFollowUp.Text = "Follow-up"
        Me.txtFollowUpDispatched.Location = New System.Drawing.Point(81, 290)
        Me.txtFollowUpDispatched.Name = "txtFollowUpDispatched"
        Me.txtFollowUpDispatched.ReadOnly = True
        Me.txtFollowUpDispatched.Size = New System.Drawing.Size(325, 20)
        Me.txtFollowUpDispatched.TabIndex = 7
        Me.txtFollowUpDispatched.Text = ""
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(10, 293)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 15)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Dispatched:"
        Me.txtFollowUpMessage.Location = New System.Drawing.Point(81, 69)
        Me.txtFollowUpMessage.Multiline = True
        Me.txtFollowUpMessage.Name = "txtFollowUpMessage"
        Me.txtFollowUpMessage.ReadOnly = True
        Me.txtFollowUpMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFollowUpMessage.Size = New System.Drawing.Size(325, 208)
        Me.txtFollowUpMessage.TabIndex = 5
        Me.txtFollowUpMessage.Text = ""
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(10, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Message:"
        Me.txtFollowUpSubject.Location = New System.Drawing.Point(81, 40)
        Me.txtFollowUpSubject.Name = "txtFollowUpSubject"
        Me.txtFollowUpSubject.ReadOnly = True
        Me.txtFollowUpSubject.Size = New System.Drawing.Size(325, 20)
        Me.txtFollowUpSubject.TabIndex = 3
        Me.txtFollowUpSubject.Text = ""
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(10, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Subject:"
        Me.txtFollowUpID.Location = New System.Drawing.Point(81, 13)
        Me.txtFollowUpID.Name = "txtFollowUpID"
        Me.txtFollowUpID.ReadOnly = True
        Me.txtFollowUpID.Size = New System.Drawing.Size(325, 20)
        Me.txtFollowUpID.TabIndex = 1
        Me.txtFollowUpID.Text = ""
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ID:"
        Me.tbWo.Controls.Add(Me.txtWoTechnicians)
        Me.tbWo.Controls.Add(Me.Label10)
        Me.tbWo.Controls.Add(Me.txtWoRequester)
        Me.tbWo.Controls.Add(Me.Label9)
        Me.tbWo.Controls.Add(Me.txtWoResolution)
        Me.tbWo.Controls.Add(Me.Label4)
        Me.tbWo.Controls.Add(Me.txtWoDescription)
        Me.tbWo.Controls.Add(Me.Label5)
        Me.tbWo.Controls.Add(Me.txtWoSummary)
        Me.tbWo.Controls.Add(Me.Label6)
        Me.tbWo.Controls.Add(Me.txtWoID)
        Me.tbWo.Controls.Add(Me.Label7)
        Me.tbWo.Location = New System.Drawing.Point(4, 22)
        Me.tbWo.Name = "tbWo"
        Me.tbWo.Size = New System.Drawing.Size(416, 387)
        Me.tbWo.TabIndex = 1
        Me.tbWo.Text = "Work Order"
        Me.tbWo.Visible = False
        Me.txtWoTechnicians.Location = New System.Drawing.Point(81, 354)
        Me.txtWoTechnicians.Name = "txtWoTechnicians"
        Me.txtWoTechnicians.ReadOnly = True
        Me.txtWoTechnicians.Size = New System.Drawing.Size(325, 20)
        Me.txtWoTechnicians.TabIndex = 17
        Me.txtWoTechnicians.Text = ""
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(10, 357)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 15)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Technician(s):"
        Me.txtWoRequester.Location = New System.Drawing.Point(81, 323)
        Me.txtWoRequester.Name = "txtWoRequester"
        Me.txtWoRequester.ReadOnly = True
        Me.txtWoRequester.Size = New System.Drawing.Size(325, 20)
        Me.txtWoRequester.TabIndex = 15
        Me.txtWoRequester.Text = ""
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(10, 326)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 15)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Requester:"
        Me.txtWoResolution.Location = New System.Drawing.Point(81, 190)
        Me.txtWoResolution.Multiline = True
        Me.txtWoResolution.Name = "txtWoResolution"
        Me.txtWoResolution.ReadOnly = True
        Me.txtWoResolution.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWoResolution.Size = New System.Drawing.Size(325, 120)
        Me.txtWoResolution.TabIndex = 13
        Me.txtWoResolution.Text = ""
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(10, 193)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 15)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Resolution:"
        Me.txtWoDescription.Location = New System.Drawing.Point(81, 69)
        Me.txtWoDescription.Multiline = True
        Me.txtWoDescription.Name = "txtWoDescription"
        Me.txtWoDescription.ReadOnly = True
        Me.txtWoDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWoDescription.Size = New System.Drawing.Size(325, 112)
        Me.txtWoDescription.TabIndex = 11
        Me.txtWoDescription.Text = ""
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(10, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Description:"
        Me.txtWoSummary.Location = New System.Drawing.Point(81, 40)
        Me.txtWoSummary.Name = "txtWoSummary"
        Me.txtWoSummary.ReadOnly = True
        Me.txtWoSummary.Size = New System.Drawing.Size(325, 20)
        Me.txtWoSummary.TabIndex = 9
        Me.txtWoSummary.Text = ""
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(10, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 15)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Summary:"
        Me.txtWoID.Location = New System.Drawing.Point(81, 13)
        Me.txtWoID.Name = "txtWoID"
        Me.txtWoID.ReadOnly = True
        Me.txtWoID.Size = New System.Drawing.Size(325, 20)
        Me.txtWoID.TabIndex = 7
        Me.txtWoID.Text = ""
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(10, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 15)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "W.O. ID:"
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(356, 427)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(437, 458)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFollowUp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Follow-up Details"
        Me.TabControl1.ResumeLayout(False)
        Me.tbFollowUp.ResumeLayout(False)
        Me.tbWo.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbFollowUp As System.Windows.Forms.TabPage
    Friend WithEvents txtFollowUpDispatched As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFollowUpMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFollowUpSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFollowUpID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbWo As System.Windows.Forms.TabPage
    Friend WithEvents txtWoResolution As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtWoDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtWoSummary As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtWoID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtWoRequester As System.Windows.Forms.TextBox
    Friend WithEvents txtWoTechnicians As System.Windows.Forms.TextBox
End Class
