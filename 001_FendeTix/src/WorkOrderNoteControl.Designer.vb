<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkOrderNoteControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlMain As FendeTix.MagnoPanel
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents chkStart As System.Windows.Forms.CheckBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents txtTime1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkEnd As System.Windows.Forms.CheckBox
    Friend WithEvents txtTime2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFinish As System.Windows.Forms.Label
    Friend WithEvents btnGetUsers As FendeTix.DraderelButton
    Friend WithEvents lstTechnician As FendeTix.DraderelBoxCollection
    Friend WithEvents MagnoUpDown As FendeTix.MagnoUp
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator3 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtItemDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtItemTask As System.Windows.Forms.TextBox
    Friend WithEvents txtItemDetails As System.Windows.Forms.TextBox
    Friend WithEvents CtrlTextSeparator2 As FendeTix.ctrlTextSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(WorkOrderNoteControl))
        Me.pnlMain = New FendeTix.MagnoPanel
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.chkStart = New System.Windows.Forms.CheckBox
        Me.lblStart = New System.Windows.Forms.Label
        Me.txtTime1 = New System.Windows.Forms.DateTimePicker
        Me.chkEnd = New System.Windows.Forms.CheckBox
        Me.txtTime2 = New System.Windows.Forms.DateTimePicker
        Me.lblFinish = New System.Windows.Forms.Label
        Me.btnGetUsers = New FendeTix.DraderelButton
        Me.lstTechnician = New FendeTix.DraderelBoxCollection
        Me.MagnoUpDown = New FendeTix.MagnoUp
        Me.txtHours = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator3 = New FendeTix.ctrlTextSeparator
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtItemDate = New System.Windows.Forms.DateTimePicker
        Me.txtItemTask = New System.Windows.Forms.TextBox
        Me.txtItemDetails = New System.Windows.Forms.TextBox
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MagnoBalloon = New MagnoBalloon.MagnoBalloon
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlMain.Controls.Add(Me.chkStart)
        Me.pnlMain.Controls.Add(Me.lblStart)
        Me.pnlMain.Controls.Add(Me.txtTime1)
        Me.pnlMain.Controls.Add(Me.chkEnd)
        Me.pnlMain.Controls.Add(Me.txtTime2)
        Me.pnlMain.Controls.Add(Me.lblFinish)
        Me.pnlMain.Controls.Add(Me.btnGetUsers)
        Me.pnlMain.Controls.Add(Me.lstTechnician)
        Me.pnlMain.Controls.Add(Me.MagnoUpDown)
        Me.pnlMain.Controls.Add(Me.txtHours)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.Label6)
        Me.pnlMain.Controls.Add(Me.txtItemDate)
        Me.pnlMain.Controls.Add(Me.txtItemTask)
        Me.pnlMain.Controls.Add(Me.txtItemDetails)
        Me.pnlMain.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.PanelColorMode = FendeTix.TheMagnoPanelColor.Form
        Me.pnlMain.Size = New System.Drawing.Size(468, 418)
        Me.pnlMain.TabIndex = 320
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(15, 149)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Time and Hours"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(446, 16)
        Me.CtrlTextSeparator1.TabIndex = 509
        '
        'chkStart
        '
        Me.chkStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStart.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStart.Location = New System.Drawing.Point(15, 171)
        Me.chkStart.Name = "chkStart"
        Me.chkStart.Size = New System.Drawing.Size(55, 24)
        Me.chkStart.TabIndex = 503
        Me.chkStart.Text = "Start:"
        '
        'lblStart
        '
        Me.lblStart.Enabled = False
        Me.lblStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStart.Location = New System.Drawing.Point(15, 195)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(140, 15)
        Me.lblStart.TabIndex = 508
        Me.lblStart.Text = "Specify the time started:"
        '
        'txtTime1
        '
        Me.txtTime1.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.txtTime1.Enabled = False
        Me.txtTime1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.txtTime1.Location = New System.Drawing.Point(15, 217)
        Me.txtTime1.Name = "txtTime1"
        Me.txtTime1.ShowUpDown = True
        Me.txtTime1.Size = New System.Drawing.Size(120, 20)
        Me.txtTime1.TabIndex = 507
        '
        'chkEnd
        '
        Me.chkEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnd.Location = New System.Drawing.Point(173, 171)
        Me.chkEnd.Name = "chkEnd"
        Me.chkEnd.Size = New System.Drawing.Size(50, 24)
        Me.chkEnd.TabIndex = 504
        Me.chkEnd.Text = "End:"
        '
        'txtTime2
        '
        Me.txtTime2.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.txtTime2.Enabled = False
        Me.txtTime2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.txtTime2.Location = New System.Drawing.Point(173, 217)
        Me.txtTime2.Name = "txtTime2"
        Me.txtTime2.ShowUpDown = True
        Me.txtTime2.Size = New System.Drawing.Size(120, 20)
        Me.txtTime2.TabIndex = 505
        '
        'lblFinish
        '
        Me.lblFinish.Enabled = False
        Me.lblFinish.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFinish.Location = New System.Drawing.Point(173, 195)
        Me.lblFinish.Name = "lblFinish"
        Me.lblFinish.Size = New System.Drawing.Size(129, 15)
        Me.lblFinish.TabIndex = 506
        Me.lblFinish.Text = "Specify the time finished:"
        '
        'btnGetUsers
        '
        Me.btnGetUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetUsers.ButtonImage = CType(resources.GetObject("btnGetUsers.ButtonImage"), System.Drawing.Image)
        Me.btnGetUsers.DropDown = False
        Me.btnGetUsers.DropDownContextMenu = Nothing
        Me.btnGetUsers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetUsers.Location = New System.Drawing.Point(259, 116)
        Me.btnGetUsers.Name = "btnGetUsers"
        Me.btnGetUsers.Size = New System.Drawing.Size(23, 21)
        Me.btnGetUsers.TabIndex = 502
        Me.btnGetUsers.Text = "..."
        '
        'lstTechnician
        '
        Me.lstTechnician.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTechnician.ItemAllowAdd = True
        Me.lstTechnician.ItemAllowEdit = False
        Me.lstTechnician.ItemDelete = True
        Me.lstTechnician.ItemEnableScrolling = False
        Me.lstTechnician.ItemImage = CType(resources.GetObject("lstTechnician.ItemImage"), System.Drawing.Image)
        Me.lstTechnician.ItemMaximum = 1
        Me.lstTechnician.Location = New System.Drawing.Point(105, 116)
        Me.lstTechnician.Name = "lstTechnician"
        Me.lstTechnician.Size = New System.Drawing.Size(150, 22)
        Me.lstTechnician.TabIndex = 319
        '
        'MagnoUpDown
        '
        Me.MagnoUpDown.Location = New System.Drawing.Point(433, 220)
        Me.MagnoUpDown.Name = "MagnoUpDown"
        Me.MagnoUpDown.Size = New System.Drawing.Size(17, 16)
        Me.MagnoUpDown.TabIndex = 317
        '
        'txtHours
        '
        Me.txtHours.Location = New System.Drawing.Point(387, 217)
        Me.txtHours.Multiline = True
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(65, 21)
        Me.txtHours.TabIndex = 318
        Me.txtHours.Text = ""
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(339, 220)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.TabIndex = 316
        Me.Label1.Text = "Hours:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(15, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 15)
        Me.Label2.TabIndex = 290
        Me.Label2.Text = "Task:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(15, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 15)
        Me.Label3.TabIndex = 292
        Me.Label3.Text = "Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(15, 8)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "General"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(446, 16)
        Me.CtrlTextSeparator3.TabIndex = 302
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(15, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(446, 20)
        Me.Label5.TabIndex = 303
        Me.Label5.Text = "Item entries can be used to further organize the tasks performed for a certain Wo" & _
            "rk Order."
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(15, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 15)
        Me.Label6.TabIndex = 305
        Me.Label6.Text = "Technician:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtItemDate
        '
        Me.txtItemDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItemDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.txtItemDate.Location = New System.Drawing.Point(105, 86)
        Me.txtItemDate.Name = "txtItemDate"
        Me.txtItemDate.Size = New System.Drawing.Size(349, 20)
        Me.txtItemDate.TabIndex = 1
        '
        'txtItemTask
        '
        Me.txtItemTask.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItemTask.Location = New System.Drawing.Point(105, 55)
        Me.txtItemTask.Name = "txtItemTask"
        Me.txtItemTask.Size = New System.Drawing.Size(349, 20)
        Me.txtItemTask.TabIndex = 0
        Me.txtItemTask.Text = ""
        '
        'txtItemDetails
        '
        Me.txtItemDetails.AcceptsReturn = True
        Me.txtItemDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItemDetails.Location = New System.Drawing.Point(15, 276)
        Me.txtItemDetails.Multiline = True
        Me.txtItemDetails.Name = "txtItemDetails"
        Me.txtItemDetails.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtItemDetails.Size = New System.Drawing.Size(438, 126)
        Me.txtItemDetails.TabIndex = 5
        Me.txtItemDetails.Text = ""
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(15, 251)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Details"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(446, 16)
        Me.CtrlTextSeparator2.TabIndex = 312
        '
        'WorkOrderNoteControl
        '
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "WorkOrderNoteControl"
        Me.Size = New System.Drawing.Size(468, 418)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend MagnoBalloon As MagnoBalloon.MagnoBalloon
End Class
