Imports FendeTix.DranoTro.Components

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RestrictionsDataAccessPolicyControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lstRuleType As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstAccessType As System.Windows.Forms.ComboBox
    Friend WithEvents ConditionControlCollection As FendeTix.ConditionControlCollection
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAddCondition As System.Windows.Forms.PictureBox
    Friend WithEvents lblAddCondition As FendeTix.MagnoWebLabel
    Friend WithEvents lblType As FendeTix.ctrlTextSeparator
    Friend WithEvents chkEnableDataAccessPolicy As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RestrictionsDataAccessPolicyControl))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkEnableDataAccessPolicy = New System.Windows.Forms.CheckBox
        Me.lstAccessType = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblType = New FendeTix.ctrlTextSeparator
        Me.Label10 = New System.Windows.Forms.Label
        Me.lstRuleType = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ConditionControlCollection = New FendeTix.ConditionControlCollection
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.btnAddCondition = New System.Windows.Forms.PictureBox
        Me.lblAddCondition = New FendeTix.MagnoWebLabel
        Me.Panel1.SuspendLayout()
        CType(Me.btnAddCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkEnableDataAccessPolicy)
        Me.Panel1.Controls.Add(Me.lstAccessType)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblType)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lstRuleType)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(642, 157)
        Me.Panel1.TabIndex = 1
        '
        'chkEnableDataAccessPolicy
        '
        Me.chkEnableDataAccessPolicy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkEnableDataAccessPolicy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableDataAccessPolicy.Location = New System.Drawing.Point(10, 88)
        Me.chkEnableDataAccessPolicy.Name = "chkEnableDataAccessPolicy"
        Me.chkEnableDataAccessPolicy.Size = New System.Drawing.Size(622, 24)
        Me.chkEnableDataAccessPolicy.TabIndex = 12
        Me.chkEnableDataAccessPolicy.Text = "Enable Data Access Policy (may slow client rendering on lower-end servers)"
        Me.chkEnableDataAccessPolicy.UseVisualStyleBackColor = True
        '
        'lstAccessType
        '
        Me.lstAccessType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstAccessType.Items.AddRange(New Object() {"Grant", "Deny"})
        Me.lstAccessType.Location = New System.Drawing.Point(39, 127)
        Me.lstAccessType.Name = "lstAccessType"
        Me.lstAccessType.Size = New System.Drawing.Size(83, 21)
        Me.lstAccessType.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(11, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 15)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Only"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(11, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(621, 23)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Data Access Policy (DAP) dictates what type of data the user(s) of this policy ha" & _
            "ve access to."
        '
        'lblType
        '
        Me.lblType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblType.Location = New System.Drawing.Point(10, 1)
        Me.lblType.Name = "lblType"
        Me.lblType.SeparatorText = "Description"
        Me.lblType.Size = New System.Drawing.Size(622, 16)
        Me.lblType.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(334, 130)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(232, 15)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "of the conditions below:"
        '
        'lstRuleType
        '
        Me.lstRuleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstRuleType.Items.AddRange(New Object() {"All", "Any"})
        Me.lstRuleType.Location = New System.Drawing.Point(262, 127)
        Me.lstRuleType.Name = "lstRuleType"
        Me.lstRuleType.Size = New System.Drawing.Size(65, 21)
        Me.lstRuleType.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(129, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 15)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "access to items that match"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(11, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(621, 35)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "The system will filter results and grant or deny access to items if the condition" & _
            "s set in this policy are met.  To specify a condition, click Add Condition, and t" & _
            "hen specify your criteria."
        '
        'ConditionControlCollection
        '
        Me.ConditionControlCollection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConditionControlCollection.AutoScroll = True
        Me.ConditionControlCollection.ConditionObjectType = TheObjectType.WorkOrder
        Me.ConditionControlCollection.Conditions = CType(resources.GetObject("ConditionControlCollection.Conditions"), System.Collections.ArrayList)
        Me.ConditionControlCollection.Location = New System.Drawing.Point(5, 186)
        Me.ConditionControlCollection.Name = "ConditionControlCollection"
        Me.ConditionControlCollection.Size = New System.Drawing.Size(634, 205)
        Me.ConditionControlCollection.TabIndex = 2
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(10, 163)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Conditions"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(622, 16)
        Me.CtrlTextSeparator1.TabIndex = 3
        '
        'btnAddCondition
        '
        Me.btnAddCondition.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddCondition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddCondition.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCondition.Image = CType(resources.GetObject("btnAddCondition.Image"), System.Drawing.Image)
        Me.btnAddCondition.Location = New System.Drawing.Point(528, 399)
        Me.btnAddCondition.Name = "btnAddCondition"
        Me.btnAddCondition.Size = New System.Drawing.Size(16, 16)
        Me.btnAddCondition.TabIndex = 39
        Me.btnAddCondition.TabStop = False
        '
        'lblAddCondition
        '
        Me.lblAddCondition.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAddCondition.BackColor = System.Drawing.SystemColors.Control
        Me.lblAddCondition.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblAddCondition.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddCondition.LinkText = "Add Condition..."
        Me.lblAddCondition.Location = New System.Drawing.Point(547, 393)
        Me.lblAddCondition.Name = "lblAddCondition"
        Me.lblAddCondition.Size = New System.Drawing.Size(90, 25)
        Me.lblAddCondition.TabIndex = 40
        '
        'RestrictionsDataAccessPolicyControl
        '
        Me.Controls.Add(Me.lblAddCondition)
        Me.Controls.Add(Me.btnAddCondition)
        Me.Controls.Add(Me.CtrlTextSeparator1)
        Me.Controls.Add(Me.ConditionControlCollection)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "RestrictionsDataAccessPolicyControl"
        Me.Size = New System.Drawing.Size(642, 423)
        Me.Panel1.ResumeLayout(False)
        CType(Me.btnAddCondition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
