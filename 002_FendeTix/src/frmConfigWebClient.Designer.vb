Partial Class frmConfigWebClient
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents imgDefaultLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgCustomLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnCustomLogoRevert As System.Windows.Forms.Button
    Friend WithEvents btnCustomLogoBrowse As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbEndUserSettings As System.Windows.Forms.TabPage
    Friend WithEvents tbWebClientLogo As System.Windows.Forms.TabPage
    Friend WithEvents DraderelPanel1 As FendeTix.DraderelPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstUserFields As System.Windows.Forms.ListView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lstWorkOrderFields As System.Windows.Forms.ListView
    Friend WithEvents DraderelPanel2 As FendeTix.DraderelPanel
    Friend WithEvents chkUsersAllowModifyContactInfo As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkUsersAllowRegister As System.Windows.Forms.CheckBox
    Friend WithEvents DraderelPanel3 As FendeTix.DraderelPanel
    Friend WithEvents chkAllowUsersEditWorkOrders As System.Windows.Forms.CheckBox
    Friend WithEvents chkTechsModifyWorkOrders As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowUsersViewWorkOrders As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnChange2 As System.Windows.Forms.Button
    Friend WithEvents txtDefaultIncomingFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lstWorkOrderViewFields As System.Windows.Forms.ListView
    Friend WithEvents lstScope As System.Windows.Forms.ComboBox
    Friend WithEvents chkHistory As System.Windows.Forms.CheckBox
    Friend WithEvents lblConfigPasswordRecoveryNotification As FendeTix.MagnoWebLabel
    Friend WithEvents chkForgottenPasswordNotificationEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowUsersTraverseWorkOrders As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfigWebClient))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tbEndUserSettings = New System.Windows.Forms.TabPage
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblConfigPasswordRecoveryNotification = New FendeTix.MagnoWebLabel
        Me.chkForgottenPasswordNotificationEnabled = New System.Windows.Forms.CheckBox
        Me.lstUserFields = New System.Windows.Forms.ListView
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkUsersAllowModifyContactInfo = New System.Windows.Forms.CheckBox
        Me.chkUsersAllowRegister = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnChange2 = New System.Windows.Forms.Button
        Me.txtDefaultIncomingFolder = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbWebClientLogo = New System.Windows.Forms.TabPage
        Me.DraderelPanel2 = New FendeTix.DraderelPanel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkAllowUsersTraverseWorkOrders = New System.Windows.Forms.CheckBox
        Me.lstScope = New System.Windows.Forms.ComboBox
        Me.chkHistory = New System.Windows.Forms.CheckBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lstWorkOrderViewFields = New System.Windows.Forms.ListView
        Me.chkAllowUsersEditWorkOrders = New System.Windows.Forms.CheckBox
        Me.chkTechsModifyWorkOrders = New System.Windows.Forms.CheckBox
        Me.chkAllowUsersViewWorkOrders = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstWorkOrderFields = New System.Windows.Forms.ListView
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.DraderelPanel3 = New FendeTix.DraderelPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.imgDefaultLogo = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCustomLogoBrowse = New System.Windows.Forms.Button
        Me.btnCustomLogoRevert = New System.Windows.Forms.Button
        Me.imgCustomLogo = New System.Windows.Forms.PictureBox
        Me.TabControl1.SuspendLayout()
        Me.tbEndUserSettings.SuspendLayout()
        Me.DraderelPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tbWebClientLogo.SuspendLayout()
        Me.DraderelPanel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.DraderelPanel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(311, 461)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 356
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(392, 461)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 355
        Me.btnCancel.Text = "&Cancel"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tbEndUserSettings)
        Me.TabControl1.Controls.Add(Me.tbWebClientLogo)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(7, 10)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(462, 440)
        Me.TabControl1.TabIndex = 357
        '
        'tbEndUserSettings
        '
        Me.tbEndUserSettings.Controls.Add(Me.DraderelPanel1)
        Me.tbEndUserSettings.Location = New System.Drawing.Point(4, 22)
        Me.tbEndUserSettings.Name = "tbEndUserSettings"
        Me.tbEndUserSettings.Size = New System.Drawing.Size(454, 414)
        Me.tbEndUserSettings.TabIndex = 0
        Me.tbEndUserSettings.Text = "General Settings"
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.DraderelPanel1.Controls.Add(Me.GroupBox2)
        Me.DraderelPanel1.Controls.Add(Me.GroupBox4)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = TheDraderelPanelColor.Control
        Me.DraderelPanel1.Size = New System.Drawing.Size(454, 414)
        Me.DraderelPanel1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lblConfigPasswordRecoveryNotification)
        Me.GroupBox2.Controls.Add(Me.chkForgottenPasswordNotificationEnabled)
        Me.GroupBox2.Controls.Add(Me.lstUserFields)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.chkUsersAllowModifyContactInfo)
        Me.GroupBox2.Controls.Add(Me.chkUsersAllowRegister)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(436, 300)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "General Interface Options"
        '
        'lblConfigPasswordRecoveryNotification
        '
        Me.lblConfigPasswordRecoveryNotification.BackColor = System.Drawing.SystemColors.Control
        Me.lblConfigPasswordRecoveryNotification.LinkText = "Click here to configure the password recovery notification."
        Me.lblConfigPasswordRecoveryNotification.Location = New System.Drawing.Point(28, 266)
        Me.lblConfigPasswordRecoveryNotification.Name = "lblConfigPasswordRecoveryNotification"
        Me.lblConfigPasswordRecoveryNotification.Size = New System.Drawing.Size(394, 25)
        Me.lblConfigPasswordRecoveryNotification.TabIndex = 9
        '
        'chkForgottenPasswordNotificationEnabled
        '
        Me.chkForgottenPasswordNotificationEnabled.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkForgottenPasswordNotificationEnabled.Location = New System.Drawing.Point(12, 241)
        Me.chkForgottenPasswordNotificationEnabled.Name = "chkForgottenPasswordNotificationEnabled"
        Me.chkForgottenPasswordNotificationEnabled.Size = New System.Drawing.Size(312, 24)
        Me.chkForgottenPasswordNotificationEnabled.TabIndex = 8
        Me.chkForgottenPasswordNotificationEnabled.Text = "Enable password recovery notification (forgotten password)."
        '
        'lstUserFields
        '
        Me.lstUserFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstUserFields.CheckBoxes = True
        Me.lstUserFields.Location = New System.Drawing.Point(57, 93)
        Me.lstUserFields.Name = "lstUserFields"
        Me.lstUserFields.Size = New System.Drawing.Size(367, 120)
        Me.lstUserFields.TabIndex = 7
        Me.lstUserFields.View = System.Windows.Forms.View.List
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(56, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(286, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Only show the following contact information fields:"
        '
        'chkUsersAllowModifyContactInfo
        '
        Me.chkUsersAllowModifyContactInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUsersAllowModifyContactInfo.Location = New System.Drawing.Point(12, 46)
        Me.chkUsersAllowModifyContactInfo.Name = "chkUsersAllowModifyContactInfo"
        Me.chkUsersAllowModifyContactInfo.Size = New System.Drawing.Size(312, 24)
        Me.chkUsersAllowModifyContactInfo.TabIndex = 4
        Me.chkUsersAllowModifyContactInfo.Text = "Allow users to modify their contact information."
        '
        'chkUsersAllowRegister
        '
        Me.chkUsersAllowRegister.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUsersAllowRegister.Location = New System.Drawing.Point(12, 21)
        Me.chkUsersAllowRegister.Name = "chkUsersAllowRegister"
        Me.chkUsersAllowRegister.Size = New System.Drawing.Size(312, 24)
        Me.chkUsersAllowRegister.TabIndex = 0
        Me.chkUsersAllowRegister.Text = "Allow users to register new accounts via the Web Client."
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.PictureBox1)
        Me.GroupBox4.Controls.Add(Me.btnChange2)
        Me.GroupBox4.Controls.Add(Me.txtDefaultIncomingFolder)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(8, 309)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(436, 95)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Incoming Work Orders Folder"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 23)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'btnChange2
        '
        Me.btnChange2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChange2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange2.Location = New System.Drawing.Point(349, 59)
        Me.btnChange2.Name = "btnChange2"
        Me.btnChange2.TabIndex = 14
        Me.btnChange2.Text = "C&hange"
        '
        'txtDefaultIncomingFolder
        '
        Me.txtDefaultIncomingFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefaultIncomingFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefaultIncomingFolder.Location = New System.Drawing.Point(58, 60)
        Me.txtDefaultIncomingFolder.Name = "txtDefaultIncomingFolder"
        Me.txtDefaultIncomingFolder.ReadOnly = True
        Me.txtDefaultIncomingFolder.Size = New System.Drawing.Size(284, 21)
        Me.txtDefaultIncomingFolder.TabIndex = 13
        Me.txtDefaultIncomingFolder.Text = "\Work Orders"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(57, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(371, 34)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "You can specify a folder into which incoming Work Orders will go when they are su" & _
            "bmitted by requesters using the Web Client."
        '
        'tbWebClientLogo
        '
        Me.tbWebClientLogo.Controls.Add(Me.DraderelPanel2)
        Me.tbWebClientLogo.Location = New System.Drawing.Point(4, 22)
        Me.tbWebClientLogo.Name = "tbWebClientLogo"
        Me.tbWebClientLogo.Size = New System.Drawing.Size(454, 414)
        Me.tbWebClientLogo.TabIndex = 2
        Me.tbWebClientLogo.Text = "Advanced"
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.DraderelPanel2.Controls.Add(Me.GroupBox3)
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelColorMode = TheDraderelPanelColor.Control
        Me.DraderelPanel2.Size = New System.Drawing.Size(454, 414)
        Me.DraderelPanel2.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkAllowUsersTraverseWorkOrders)
        Me.GroupBox3.Controls.Add(Me.lstScope)
        Me.GroupBox3.Controls.Add(Me.chkHistory)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.lstWorkOrderViewFields)
        Me.GroupBox3.Controls.Add(Me.chkAllowUsersEditWorkOrders)
        Me.GroupBox3.Controls.Add(Me.chkTechsModifyWorkOrders)
        Me.GroupBox3.Controls.Add(Me.chkAllowUsersViewWorkOrders)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.lstWorkOrderFields)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(436, 399)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "General Permissions"
        '
        'chkAllowUsersTraverseWorkOrders
        '
        Me.chkAllowUsersTraverseWorkOrders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllowUsersTraverseWorkOrders.Location = New System.Drawing.Point(12, 71)
        Me.chkAllowUsersTraverseWorkOrders.Name = "chkAllowUsersTraverseWorkOrders"
        Me.chkAllowUsersTraverseWorkOrders.Size = New System.Drawing.Size(404, 24)
        Me.chkAllowUsersTraverseWorkOrders.TabIndex = 19
        Me.chkAllowUsersTraverseWorkOrders.Text = "Allow requesters to view and traverse the folder hierarchy."
        '
        'lstScope
        '
        Me.lstScope.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstScope.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstScope.Enabled = False
        Me.lstScope.Items.AddRange(New Object() {"Companies", "Departments", "Locations"})
        Me.lstScope.Location = New System.Drawing.Point(185, 153)
        Me.lstScope.Name = "lstScope"
        Me.lstScope.Size = New System.Drawing.Size(236, 21)
        Me.lstScope.TabIndex = 18
        '
        'chkHistory
        '
        Me.chkHistory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHistory.Location = New System.Drawing.Point(12, 134)
        Me.chkHistory.Name = "chkHistory"
        Me.chkHistory.Size = New System.Drawing.Size(369, 29)
        Me.chkHistory.TabIndex = 17
        Me.chkHistory.Text = "In addition to their own history, allow users to view the work order history of t" & _
            "he their respective:"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 188)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 16
        Me.PictureBox2.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(57, 292)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(361, 28)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Allow requesters (staff or customers) to see the following fields when viewing wo" & _
            "rk orders."
        '
        'lstWorkOrderViewFields
        '
        Me.lstWorkOrderViewFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstWorkOrderViewFields.CheckBoxes = True
        Me.lstWorkOrderViewFields.Location = New System.Drawing.Point(57, 326)
        Me.lstWorkOrderViewFields.Name = "lstWorkOrderViewFields"
        Me.lstWorkOrderViewFields.Size = New System.Drawing.Size(363, 60)
        Me.lstWorkOrderViewFields.TabIndex = 13
        Me.lstWorkOrderViewFields.View = System.Windows.Forms.View.List
        '
        'chkAllowUsersEditWorkOrders
        '
        Me.chkAllowUsersEditWorkOrders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllowUsersEditWorkOrders.Location = New System.Drawing.Point(12, 46)
        Me.chkAllowUsersEditWorkOrders.Name = "chkAllowUsersEditWorkOrders"
        Me.chkAllowUsersEditWorkOrders.Size = New System.Drawing.Size(312, 24)
        Me.chkAllowUsersEditWorkOrders.TabIndex = 11
        Me.chkAllowUsersEditWorkOrders.Text = "Allow requesters to edit their work orders."
        '
        'chkTechsModifyWorkOrders
        '
        Me.chkTechsModifyWorkOrders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTechsModifyWorkOrders.Location = New System.Drawing.Point(12, 96)
        Me.chkTechsModifyWorkOrders.Name = "chkTechsModifyWorkOrders"
        Me.chkTechsModifyWorkOrders.Size = New System.Drawing.Size(412, 24)
        Me.chkTechsModifyWorkOrders.TabIndex = 10
        Me.chkTechsModifyWorkOrders.Text = "Allow technicians to modify their work orders."
        '
        'chkAllowUsersViewWorkOrders
        '
        Me.chkAllowUsersViewWorkOrders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllowUsersViewWorkOrders.Location = New System.Drawing.Point(12, 21)
        Me.chkAllowUsersViewWorkOrders.Name = "chkAllowUsersViewWorkOrders"
        Me.chkAllowUsersViewWorkOrders.Size = New System.Drawing.Size(312, 24)
        Me.chkAllowUsersViewWorkOrders.TabIndex = 9
        Me.chkAllowUsersViewWorkOrders.Text = "Allow requesters to view their work order details."
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(57, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(361, 28)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Allow requesters (staff or customers) to see the following fields when submitting " & _
            "work orders."
        '
        'lstWorkOrderFields
        '
        Me.lstWorkOrderFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstWorkOrderFields.CheckBoxes = True
        Me.lstWorkOrderFields.Location = New System.Drawing.Point(57, 221)
        Me.lstWorkOrderFields.Name = "lstWorkOrderFields"
        Me.lstWorkOrderFields.Size = New System.Drawing.Size(363, 60)
        Me.lstWorkOrderFields.TabIndex = 5
        Me.lstWorkOrderFields.View = System.Windows.Forms.View.List
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DraderelPanel3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(454, 414)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Appearance and Logo"
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.SystemColors.Control
        Me.DraderelPanel3.Controls.Add(Me.GroupBox1)
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelColorMode = TheDraderelPanelColor.Control
        Me.DraderelPanel3.Size = New System.Drawing.Size(454, 414)
        Me.DraderelPanel3.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.imgDefaultLogo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnCustomLogoBrowse)
        Me.GroupBox1.Controls.Add(Me.btnCustomLogoRevert)
        Me.GroupBox1.Controls.Add(Me.imgCustomLogo)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(436, 336)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Web Client Logo"
        '
        'imgDefaultLogo
        '
        Me.imgDefaultLogo.Image = CType(resources.GetObject("imgDefaultLogo.Image"), System.Drawing.Image)
        Me.imgDefaultLogo.Location = New System.Drawing.Point(27, 113)
        Me.imgDefaultLogo.Name = "imgDefaultLogo"
        Me.imgDefaultLogo.Size = New System.Drawing.Size(207, 51)
        Me.imgDefaultLogo.TabIndex = 358
        Me.imgDefaultLogo.TabStop = False
        Me.imgDefaultLogo.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(14, 312)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "It's recommended that the image background be transparent or of a light blue colo" & _
            "r."
        '
        'btnCustomLogoBrowse
        '
        Me.btnCustomLogoBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCustomLogoBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCustomLogoBrowse.Location = New System.Drawing.Point(303, 21)
        Me.btnCustomLogoBrowse.Name = "btnCustomLogoBrowse"
        Me.btnCustomLogoBrowse.Size = New System.Drawing.Size(120, 23)
        Me.btnCustomLogoBrowse.TabIndex = 2
        Me.btnCustomLogoBrowse.Text = "&Change Image"
        '
        'btnCustomLogoRevert
        '
        Me.btnCustomLogoRevert.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCustomLogoRevert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCustomLogoRevert.Location = New System.Drawing.Point(303, 52)
        Me.btnCustomLogoRevert.Name = "btnCustomLogoRevert"
        Me.btnCustomLogoRevert.Size = New System.Drawing.Size(120, 23)
        Me.btnCustomLogoRevert.TabIndex = 1
        Me.btnCustomLogoRevert.Text = "Revert to Default"
        '
        'imgCustomLogo
        '
        Me.imgCustomLogo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgCustomLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgCustomLogo.Location = New System.Drawing.Point(14, 21)
        Me.imgCustomLogo.Name = "imgCustomLogo"
        Me.imgCustomLogo.Size = New System.Drawing.Size(277, 283)
        Me.imgCustomLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgCustomLogo.TabIndex = 0
        Me.imgCustomLogo.TabStop = False
        '
        'frmConfigWebClient
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(474, 495)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigWebClient"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Web Client Configuration"
        Me.TabControl1.ResumeLayout(False)
        Me.tbEndUserSettings.ResumeLayout(False)
        Me.DraderelPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.tbWebClientLogo.ResumeLayout(False)
        Me.DraderelPanel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.DraderelPanel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
