Partial Public Class ConfigureNotificationControl
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    'UserControl overrides dispose to clean up the component list.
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
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtARNBody = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtARNSubject = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DraderelPanel1 = New FendeTix.DraderelPanel()
        Me.DraderelPanel2 = New FendeTix.DraderelPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlCommandText = New System.Windows.Forms.Panel()
        Me.DraderelPanel1.SuspendLayout()
        Me.DraderelPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescription.Location = New System.Drawing.Point(10, 14)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(367, 70)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "[DESCRIPTION]"
        '
        'txtARNBody
        '
        Me.txtARNBody.AcceptsReturn = True
        Me.txtARNBody.AcceptsTab = True
        Me.txtARNBody.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtARNBody.HideSelection = False
        Me.txtARNBody.Location = New System.Drawing.Point(10, 132)
        Me.txtARNBody.Multiline = True
        Me.txtARNBody.Name = "txtARNBody"
        Me.txtARNBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtARNBody.Size = New System.Drawing.Size(368, 334)
        Me.txtARNBody.TabIndex = 107
        Me.txtARNBody.Text = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(10, 113)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(166, 15)
        Me.Label9.TabIndex = 105
        Me.Label9.Text = "Email Body:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtARNSubject
        '
        Me.txtARNSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtARNSubject.HideSelection = False
        Me.txtARNSubject.Location = New System.Drawing.Point(10, 85)
        Me.txtARNSubject.Name = "txtARNSubject"
        Me.txtARNSubject.Size = New System.Drawing.Size(368, 20)
        Me.txtARNSubject.TabIndex = 106
        Me.txtARNSubject.Text = ""
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(10, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(166, 15)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "Email Subject Line:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.DraderelPanel2)
        Me.DraderelPanel1.DockPadding.All = 1
        Me.DraderelPanel1.Location = New System.Drawing.Point(392, 7)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.SectionColor
        Me.DraderelPanel1.Size = New System.Drawing.Size(187, 460)
        Me.DraderelPanel1.TabIndex = 108
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.White
        Me.DraderelPanel2.Controls.Add(Me.pnlCommandText)
        Me.DraderelPanel2.Controls.Add(Me.Label1)
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel2.DockPadding.All = 10
        Me.DraderelPanel2.Location = New System.Drawing.Point(1, 1)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelColorMode = FendeTix.TheDraderelPanelColor.WhiteColor
        Me.DraderelPanel2.Size = New System.Drawing.Size(185, 458)
        Me.DraderelPanel2.TabIndex = 109
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 74)
        Me.Label1.TabIndex = 109
        Me.Label1.Text = "You can customize the content of this email notification by specifying bracketed " & _
            "commands which will be replaced with the appropriate values at run-time."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCommandText
        '
        Me.pnlCommandText.AutoScroll = True
        Me.pnlCommandText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCommandText.Location = New System.Drawing.Point(10, 84)
        Me.pnlCommandText.Name = "pnlCommandText"
        Me.pnlCommandText.Size = New System.Drawing.Size(165, 364)
        Me.pnlCommandText.TabIndex = 110
        '
        'ConfigureNotificationControl
        '
        Me.Controls.Add(Me.DraderelPanel1)
        Me.Controls.Add(Me.txtARNBody)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtARNSubject)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblDescription)
        Me.Name = "ConfigureNotificationControl"
        Me.Size = New System.Drawing.Size(590, 474)
        Me.DraderelPanel1.ResumeLayout(False)
        Me.DraderelPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtARNBody As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtARNSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DraderelPanel1 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel2 As FendeTix.DraderelPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlCommandText As System.Windows.Forms.Panel

#End Region

End Class
