<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkOrderCorrespondence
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WorkOrderCorrespondence))
        Me.lstCorrespondence = New FendeTix.ListViewDoubleBuffered
        Me.colSubject = New System.Windows.Forms.ColumnHeader
        Me.colFrom = New System.Windows.Forms.ColumnHeader
        Me.colTo = New System.Windows.Forms.ColumnHeader
        Me.lstImages = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExport = New FendeTix.DraderelButton
        Me.btnViewEmail = New FendeTix.DraderelButton
        Me.btnNewEmail = New FendeTix.DraderelButton
        Me.colDate = New System.Windows.Forms.ColumnHeader
        Me.SuspendLayout()
        '
        'lstCorrespondence
        '
        Me.lstCorrespondence.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCorrespondence.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSubject, Me.colFrom, Me.colTo, Me.colDate})
        Me.lstCorrespondence.FullRowSelect = True
        Me.lstCorrespondence.Location = New System.Drawing.Point(8, 8)
        Me.lstCorrespondence.MultiSelect = False
        Me.lstCorrespondence.Name = "lstCorrespondence"
        Me.lstCorrespondence.Size = New System.Drawing.Size(657, 160)
        Me.lstCorrespondence.SmallImageList = Me.lstImages
        Me.lstCorrespondence.TabIndex = 14
        Me.lstCorrespondence.UseCompatibleStateImageBehavior = False
        Me.lstCorrespondence.View = System.Windows.Forms.View.Details
        '
        'colSubject
        '
        Me.colSubject.Text = "Subject"
        Me.colSubject.Width = 250
        '
        'colFrom
        '
        Me.colFrom.Text = "From"
        Me.colFrom.Width = 160
        '
        'colTo
        '
        Me.colTo.Text = "To"
        Me.colTo.Width = 160
        '
        'lstImages
        '
        Me.lstImages.ImageStream = CType(resources.GetObject("lstImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.lstImages.TransparentColor = System.Drawing.Color.Transparent
        Me.lstImages.Images.SetKeyName(0, "mail.png")
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.DropDown = False
        Me.btnExport.DropDownContextMenu = Nothing
        Me.btnExport.Enabled = False
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(671, 70)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 13
        Me.btnExport.Text = "Exp&ort"
        Me.btnExport.Visible = False
        '
        'btnViewEmail
        '
        Me.btnViewEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnViewEmail.DropDown = False
        Me.btnViewEmail.DropDownContextMenu = Nothing
        Me.btnViewEmail.Enabled = False
        Me.btnViewEmail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewEmail.Location = New System.Drawing.Point(671, 39)
        Me.btnViewEmail.Name = "btnViewEmail"
        Me.btnViewEmail.Size = New System.Drawing.Size(75, 23)
        Me.btnViewEmail.TabIndex = 12
        Me.btnViewEmail.Text = "View"
        '
        'btnNewEmail
        '
        Me.btnNewEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewEmail.ButtonImage = Global.FendeTix.My.Resources.Resources.mail_write
        Me.btnNewEmail.DropDown = False
        Me.btnNewEmail.DropDownContextMenu = Nothing
        Me.btnNewEmail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNewEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewEmail.Location = New System.Drawing.Point(671, 8)
        Me.btnNewEmail.Name = "btnNewEmail"
        Me.btnNewEmail.Size = New System.Drawing.Size(75, 23)
        Me.btnNewEmail.TabIndex = 11
        Me.btnNewEmail.Text = "Ne&w"
        '
        'colDate
        '
        Me.colDate.Text = "Date"
        Me.colDate.Width = 150
        '
        'WorkOrderCorrespondence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lstCorrespondence)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnViewEmail)
        Me.Controls.Add(Me.btnNewEmail)
        Me.Name = "WorkOrderCorrespondence"
        Me.Size = New System.Drawing.Size(753, 180)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstCorrespondence As FendeTix.ListViewDoubleBuffered
    Friend WithEvents btnExport As FendeTix.DraderelButton
    Friend WithEvents btnViewEmail As FendeTix.DraderelButton
    Friend WithEvents btnNewEmail As FendeTix.DraderelButton
    Friend WithEvents lstImages As System.Windows.Forms.ImageList
    Friend WithEvents colSubject As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFrom As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader

End Class
