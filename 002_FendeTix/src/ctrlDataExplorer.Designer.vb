<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlDataExplorer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlDataExplorer))
        Me.viewDataGrid = New System.Windows.Forms.DataGridView
        Me.lstTypes = New System.Windows.Forms.ComboBox
        Me.btnRetrieve = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.RichTextBoxBorder1 = New MagnoBar.RichTextBoxBorder
        Me.lblText = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblTitle = New FendeTix.ctrlTextSeparator
        CType(Me.viewDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'viewDataGrid
        '
        ' No row is added here, so the grid has no new-row line: in Mono's grid a row begun on that
        ' line and left for another row stays open, and each table bound after it is one row short.
        Me.viewDataGrid.AllowUserToAddRows = False
        Me.viewDataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.viewDataGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.viewDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.viewDataGrid.Location = New System.Drawing.Point(18, 96)
        Me.viewDataGrid.Name = "viewDataGrid"
        Me.viewDataGrid.Size = New System.Drawing.Size(387, 296)
        Me.viewDataGrid.TabIndex = 0
        '
        'lstTypes
        '
        Me.lstTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstTypes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lstTypes.FormattingEnabled = True
        Me.lstTypes.Items.AddRange(New Object() {"Work Orders", "Users", "Companies", "Knowledge Base", "Assets", "Settings", "Log"})
        Me.lstTypes.Location = New System.Drawing.Point(16, 67)
        Me.lstTypes.Name = "lstTypes"
        Me.lstTypes.Size = New System.Drawing.Size(391, 21)
        Me.lstTypes.TabIndex = 1
        '
        'btnRetrieve
        '
        Me.btnRetrieve.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRetrieve.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRetrieve.Location = New System.Drawing.Point(419, 65)
        Me.btnRetrieve.Name = "btnRetrieve"
        Me.btnRetrieve.Size = New System.Drawing.Size(75, 23)
        Me.btnRetrieve.TabIndex = 2
        Me.btnRetrieve.Text = "Refresh"
        Me.btnRetrieve.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(419, 99)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'RichTextBoxBorder1
        '
        Me.RichTextBoxBorder1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBoxBorder1.BackColor = System.Drawing.Color.Transparent
        Me.RichTextBoxBorder1.Location = New System.Drawing.Point(16, 94)
        Me.RichTextBoxBorder1.Name = "RichTextBoxBorder1"
        Me.RichTextBoxBorder1.Size = New System.Drawing.Size(391, 300)
        Me.RichTextBoxBorder1.TabIndex = 4
        '
        'lblText
        '
        Me.lblText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblText.Location = New System.Drawing.Point(56, 32)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(438, 30)
        Me.lblText.TabIndex = 6
        Me.lblText.Text = "Advanced users only.  You can directly modify database records by utilizing the e" & _
            "ditor below.  Use the drop down menu to select a database table."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(18, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Location = New System.Drawing.Point(16, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.SeparatorText = "Database Viewer"
        Me.lblTitle.Size = New System.Drawing.Size(478, 16)
        Me.lblTitle.TabIndex = 5
        '
        'ctrlDataExplorer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnRetrieve)
        Me.Controls.Add(Me.lstTypes)
        Me.Controls.Add(Me.viewDataGrid)
        Me.Controls.Add(Me.RichTextBoxBorder1)
        Me.Name = "ctrlDataExplorer"
        Me.Size = New System.Drawing.Size(507, 409)
        CType(Me.viewDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents viewDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents lstTypes As System.Windows.Forms.ComboBox
    Friend WithEvents btnRetrieve As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents RichTextBoxBorder1 As MagnoBar.RichTextBoxBorder
    Friend WithEvents lblTitle As FendeTix.ctrlTextSeparator
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
