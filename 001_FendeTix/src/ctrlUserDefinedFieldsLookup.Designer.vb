Option Strict On
Partial Class ctrlUserDefinedFieldsLookup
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

    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents btnBrowseObject As FendeTix.DraderelButton
    Friend WithEvents imgArticle As System.Windows.Forms.PictureBox
    Friend WithEvents imgUser As System.Windows.Forms.PictureBox
    Friend WithEvents imgItem As System.Windows.Forms.PictureBox
    Friend WithEvents imgCompany As System.Windows.Forms.PictureBox
    Friend WithEvents imgAsset As System.Windows.Forms.PictureBox
    Friend WithEvents lstField As FendeTix.DraderelBoxCollection

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctrlUserDefinedFieldsLookup))
        Me.lblText = New System.Windows.Forms.Label
        Me.btnBrowseObject = New FendeTix.DraderelButton
        Me.imgArticle = New System.Windows.Forms.PictureBox
        Me.imgUser = New System.Windows.Forms.PictureBox
        Me.imgItem = New System.Windows.Forms.PictureBox
        Me.imgCompany = New System.Windows.Forms.PictureBox
        Me.imgAsset = New System.Windows.Forms.PictureBox
        Me.lstField = New FendeTix.DraderelBoxCollection
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(0, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(94, 30)
        Me.lblText.TabIndex = 906
        Me.lblText.Text = "[Label]:"
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBrowseObject
        '
        Me.btnBrowseObject.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseObject.ButtonImage = CType(resources.GetObject("btnBrowseObject.ButtonImage"), System.Drawing.Image)
        Me.btnBrowseObject.DropDown = False
        Me.btnBrowseObject.DropDownContextMenu = Nothing
        Me.btnBrowseObject.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseObject.Location = New System.Drawing.Point(198, 5)
        Me.btnBrowseObject.Name = "btnBrowseObject"
        Me.btnBrowseObject.Size = New System.Drawing.Size(23, 20)
        Me.btnBrowseObject.TabIndex = 908
        Me.btnBrowseObject.Text = "..."
        '
        'imgArticle
        '
        Me.imgArticle.Image = CType(resources.GetObject("imgArticle.Image"), System.Drawing.Image)
        Me.imgArticle.Location = New System.Drawing.Point(112, 343)
        Me.imgArticle.Name = "imgArticle"
        Me.imgArticle.Size = New System.Drawing.Size(16, 16)
        Me.imgArticle.TabIndex = 913
        Me.imgArticle.TabStop = False
        '
        'imgUser
        '
        Me.imgUser.Image = CType(resources.GetObject("imgUser.Image"), System.Drawing.Image)
        Me.imgUser.Location = New System.Drawing.Point(177, 353)
        Me.imgUser.Name = "imgUser"
        Me.imgUser.Size = New System.Drawing.Size(16, 16)
        Me.imgUser.TabIndex = 912
        Me.imgUser.TabStop = False
        '
        'imgItem
        '
        Me.imgItem.Image = CType(resources.GetObject("imgItem.Image"), System.Drawing.Image)
        Me.imgItem.Location = New System.Drawing.Point(151, 351)
        Me.imgItem.Name = "imgItem"
        Me.imgItem.Size = New System.Drawing.Size(16, 16)
        Me.imgItem.TabIndex = 911
        Me.imgItem.TabStop = False
        '
        'imgCompany
        '
        Me.imgCompany.Image = CType(resources.GetObject("imgCompany.Image"), System.Drawing.Image)
        Me.imgCompany.Location = New System.Drawing.Point(71, 351)
        Me.imgCompany.Name = "imgCompany"
        Me.imgCompany.Size = New System.Drawing.Size(16, 16)
        Me.imgCompany.TabIndex = 910
        Me.imgCompany.TabStop = False
        '
        'imgAsset
        '
        Me.imgAsset.Image = CType(resources.GetObject("imgAsset.Image"), System.Drawing.Image)
        Me.imgAsset.Location = New System.Drawing.Point(46, 350)
        Me.imgAsset.Name = "imgAsset"
        Me.imgAsset.Size = New System.Drawing.Size(16, 16)
        Me.imgAsset.TabIndex = 909
        Me.imgAsset.TabStop = False
        '
        'lstField
        '
        Me.lstField.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstField.ItemAllowAdd = True
        Me.lstField.ItemAllowEdit = False
        Me.lstField.ItemDelete = True
        Me.lstField.ItemEnableScrolling = True
        Me.lstField.ItemImage = Nothing
        Me.lstField.ItemMaximum = 1
        Me.lstField.Location = New System.Drawing.Point(97, 4)
        Me.lstField.Name = "lstField"
        Me.lstField.Size = New System.Drawing.Size(94, 22)
        Me.lstField.TabIndex = 914
        '
        'ctrlUserDefinedFieldsLookup
        '
        Me.Controls.Add(Me.lstField)
        Me.Controls.Add(Me.imgArticle)
        Me.Controls.Add(Me.imgUser)
        Me.Controls.Add(Me.imgItem)
        Me.Controls.Add(Me.imgCompany)
        Me.Controls.Add(Me.imgAsset)
        Me.Controls.Add(Me.btnBrowseObject)
        Me.Controls.Add(Me.lblText)
        Me.Name = "ctrlUserDefinedFieldsLookup"
        Me.Size = New System.Drawing.Size(223, 30)
        Me.ResumeLayout(False)

    End Sub

End Class
