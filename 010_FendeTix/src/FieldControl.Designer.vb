Partial Class FieldControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FieldControl))
        Me.pnlControl = New System.Windows.Forms.Panel
        Me.btnBrowseObject = New FendeTix.DraderelButton
        Me.lblFieldName = New FendeTix.DraderelLabel
        Me.lblFieldName2 = New FendeTix.DraderelLabel
        Me.ctxtDate = New System.Windows.Forms.ContextMenu
        Me.mnuSelectDate = New System.Windows.Forms.MenuItem
        Me.mnuSelectCurrentDate = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuClearDate = New System.Windows.Forms.MenuItem
        Me.ImageContainerDranoTro = New FendeTix.ImageContainerDranoTro(Me.components)
        Me.SuspendLayout()
        '
        'pnlControl
        '
        Me.pnlControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlControl.Location = New System.Drawing.Point(100, 3)
        Me.pnlControl.Name = "pnlControl"
        Me.pnlControl.Size = New System.Drawing.Size(227, 22)
        Me.pnlControl.TabIndex = 907
        '
        'btnBrowseObject
        '
        Me.btnBrowseObject.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseObject.ButtonImage = CType(resources.GetObject("btnBrowseObject.ButtonImage"), System.Drawing.Image)
        Me.btnBrowseObject.DropDown = False
        Me.btnBrowseObject.DropDownContextMenu = Nothing
        Me.btnBrowseObject.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseObject.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnBrowseObject.Location = New System.Drawing.Point(336, 3)
        Me.btnBrowseObject.Name = "btnBrowseObject"
        Me.btnBrowseObject.Size = New System.Drawing.Size(23, 22)
        Me.btnBrowseObject.TabIndex = 909
        Me.btnBrowseObject.Text = "..."
        '
        'lblFieldName
        '
        Me.lblFieldName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFieldName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFieldName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFieldName.Location = New System.Drawing.Point(3, 6)
        Me.lblFieldName.Name = "lblFieldName"
        Me.lblFieldName.PanelColorMode = FendeTix.TheDraderelPanelColor.None
        Me.lblFieldName.Size = New System.Drawing.Size(93, 15)
        Me.lblFieldName.TabIndex = 910
        Me.lblFieldName.Text = "[Name]"
        '
        'lblFieldName2
        '
        Me.lblFieldName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFieldName2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFieldName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFieldName2.Location = New System.Drawing.Point(14, 3)
        Me.lblFieldName2.Name = "lblFieldName2"
        Me.lblFieldName2.PanelColorMode = FendeTix.TheDraderelPanelColor.None
        Me.lblFieldName2.Size = New System.Drawing.Size(339, 15)
        Me.lblFieldName2.TabIndex = 911
        Me.lblFieldName2.Text = "[Name]"
        '
        'ctxtDate
        '
        Me.ctxtDate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSelectDate, Me.mnuSelectCurrentDate, Me.MenuItem6, Me.mnuClearDate})
        '
        'mnuSelectDate
        '
        Me.mnuSelectDate.DefaultItem = True
        Me.mnuSelectDate.Index = 0
        Me.mnuSelectDate.Text = "Select Date..."
        '
        'mnuSelectCurrentDate
        '
        Me.mnuSelectCurrentDate.Index = 1
        Me.mnuSelectCurrentDate.Text = "Select Current Date/Time..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "-"
        '
        'mnuClearDate
        '
        Me.mnuClearDate.Index = 3
        Me.mnuClearDate.Text = "Clear Selection"
        '
        'FieldControl
        '
        Me.Controls.Add(Me.btnBrowseObject)
        Me.Controls.Add(Me.lblFieldName2)
        Me.Controls.Add(Me.lblFieldName)
        Me.Controls.Add(Me.pnlControl)
        Me.Name = "FieldControl"
        Me.Size = New System.Drawing.Size(370, 28)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents btnBrowseObject As FendeTix.DraderelButton
    Public WithEvents pnlControl As System.Windows.Forms.Panel
    Public WithEvents lblFieldName As FendeTix.DraderelLabel
    Public WithEvents lblFieldName2 As FendeTix.DraderelLabel
    Friend WithEvents ctxtDate As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuSelectDate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSelectCurrentDate As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClearDate As System.Windows.Forms.MenuItem
    Friend WithEvents ImageContainerDranoTro As FendeTix.ImageContainerDranoTro
End Class
