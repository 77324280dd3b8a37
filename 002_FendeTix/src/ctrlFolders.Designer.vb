<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ctrlFolders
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

    Friend WithEvents lstFolders As TreeViewThemed
    Friend WithEvents btnProperties As System.Windows.Forms.Button
    Friend WithEvents btnCollapseAll As System.Windows.Forms.Button
    Friend WithEvents btnExpandAll As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnFolderDelete As System.Windows.Forms.Button
    Friend WithEvents btnFolderNew As System.Windows.Forms.Button
    Friend WithEvents CtrlTextSeparator4 As FendeTix.ctrlTextSeparator
    Public WithEvents lstImages16 As System.Windows.Forms.ImageList
    Friend WithEvents pnlStat As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DraderelProgressCool1 As FendeTix.DraderelProgressCool
    Public WithEvents imgComponent As FendeTix.ImagingComponent

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lstFolders = New TreeViewThemed
        Me.btnProperties = New System.Windows.Forms.Button
        Me.btnCollapseAll = New System.Windows.Forms.Button
        Me.btnExpandAll = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnFolderDelete = New System.Windows.Forms.Button
        Me.btnFolderNew = New System.Windows.Forms.Button
        Me.lstImages16 = New System.Windows.Forms.ImageList(Me.components)
        Me.CtrlTextSeparator4 = New FendeTix.ctrlTextSeparator
        Me.imgComponent = New FendeTix.ImagingComponent(Me.components)
        Me.pnlStat = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.DraderelProgressCool1 = New FendeTix.DraderelProgressCool
        Me.pnlStat.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstFolders
        '
        Me.lstFolders.AllowDrop = True
        Me.lstFolders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstFolders.FullRowSelect = True
        Me.lstFolders.HideSelection = False
        Me.lstFolders.HotTracking = True
        Me.lstFolders.ItemHeight = 20
        Me.lstFolders.LabelEdit = True
        Me.lstFolders.Location = New System.Drawing.Point(7, 33)
        Me.lstFolders.Name = "lstFolders"
        Me.lstFolders.ShowLines = False
        Me.lstFolders.ShowRootLines = False
        Me.lstFolders.Size = New System.Drawing.Size(364, 461)
        Me.lstFolders.TabIndex = 309
        '
        'btnProperties
        '
        Me.btnProperties.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProperties.Enabled = False
        Me.btnProperties.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnProperties.Location = New System.Drawing.Point(381, 91)
        Me.btnProperties.Name = "btnProperties"
        Me.btnProperties.Size = New System.Drawing.Size(90, 23)
        Me.btnProperties.TabIndex = 308
        Me.btnProperties.Text = "&Properties"
        '
        'btnCollapseAll
        '
        Me.btnCollapseAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCollapseAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCollapseAll.Location = New System.Drawing.Point(381, 213)
        Me.btnCollapseAll.Name = "btnCollapseAll"
        Me.btnCollapseAll.Size = New System.Drawing.Size(90, 23)
        Me.btnCollapseAll.TabIndex = 307
        Me.btnCollapseAll.Text = "Collap&se All"
        '
        'btnExpandAll
        '
        Me.btnExpandAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExpandAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExpandAll.Location = New System.Drawing.Point(381, 183)
        Me.btnExpandAll.Name = "btnExpandAll"
        Me.btnExpandAll.Size = New System.Drawing.Size(90, 23)
        Me.btnExpandAll.TabIndex = 306
        Me.btnExpandAll.Text = "E&xpand All"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(381, 153)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(90, 23)
        Me.btnRefresh.TabIndex = 305
        Me.btnRefresh.Text = "&Refresh"
        '
        'btnFolderDelete
        '
        Me.btnFolderDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFolderDelete.Enabled = False
        Me.btnFolderDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFolderDelete.Location = New System.Drawing.Point(381, 62)
        Me.btnFolderDelete.Name = "btnFolderDelete"
        Me.btnFolderDelete.Size = New System.Drawing.Size(90, 23)
        Me.btnFolderDelete.TabIndex = 304
        Me.btnFolderDelete.Text = "D&elete Folder"
        '
        'btnFolderNew
        '
        Me.btnFolderNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFolderNew.Enabled = False
        Me.btnFolderNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFolderNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFolderNew.Location = New System.Drawing.Point(381, 33)
        Me.btnFolderNew.Name = "btnFolderNew"
        Me.btnFolderNew.Size = New System.Drawing.Size(90, 23)
        Me.btnFolderNew.TabIndex = 303
        Me.btnFolderNew.Text = "New &Folder"
        '
        'lstImages16
        '
        Me.lstImages16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages16.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImages16.TransparentColor = System.Drawing.Color.Transparent
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(7, 8)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "Configure Folders"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(471, 16)
        Me.CtrlTextSeparator4.TabIndex = 310
        '
        'pnlStat
        '
        Me.pnlStat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlStat.BackColor = System.Drawing.SystemColors.Window
        Me.pnlStat.Controls.Add(Me.Label1)
        Me.pnlStat.Controls.Add(Me.DraderelProgressCool1)
        Me.pnlStat.Location = New System.Drawing.Point(10, 36)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.Size = New System.Drawing.Size(358, 456)
        Me.pnlStat.TabIndex = 311
        Me.pnlStat.UseWaitCursor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(130, 194)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Rendering folders..."
        Me.Label1.UseWaitCursor = True
        '
        'DraderelProgressCool1
        '
        Me.DraderelProgressCool1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DraderelProgressCool1.CurrentlyEnabled = True
        Me.DraderelProgressCool1.CurrentStep = FendeTix.MainFormUserControlEnables.cFolders_UserControl
        Me.DraderelProgressCool1.Location = New System.Drawing.Point(105, 206)
        Me.DraderelProgressCool1.Name = "DraderelProgressCool1"
        Me.DraderelProgressCool1.Size = New System.Drawing.Size(149, 45)
        Me.DraderelProgressCool1.TabIndex = 1
        Me.DraderelProgressCool1.UseWaitCursor = True
        '
        'ctrlFolders
        '
        Me.Controls.Add(Me.pnlStat)
        Me.Controls.Add(Me.CtrlTextSeparator4)
        Me.Controls.Add(Me.lstFolders)
        Me.Controls.Add(Me.btnProperties)
        Me.Controls.Add(Me.btnCollapseAll)
        Me.Controls.Add(Me.btnExpandAll)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnFolderDelete)
        Me.Controls.Add(Me.btnFolderNew)
        Me.Name = "ctrlFolders"
        Me.Size = New System.Drawing.Size(482, 504)
        Me.pnlStat.ResumeLayout(False)
        Me.pnlStat.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
