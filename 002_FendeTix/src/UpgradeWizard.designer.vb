<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpgradeWizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpgradeWizard))
        Me.imgStandard = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.imgError = New System.Windows.Forms.PictureBox
        Me.lstUpgradeData = New System.Windows.Forms.ListView
        Me.colData = New System.Windows.Forms.ColumnHeader
        Me.colValue = New System.Windows.Forms.ColumnHeader
        CType(Me.imgStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgError, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgStandard
        '
        Me.imgStandard.Image = CType(resources.GetObject("imgStandard.Image"), System.Drawing.Image)
        Me.imgStandard.Location = New System.Drawing.Point(8, 8)
        Me.imgStandard.Name = "imgStandard"
        Me.imgStandard.Size = New System.Drawing.Size(32, 32)
        Me.imgStandard.TabIndex = 0
        Me.imgStandard.TabStop = False
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(412, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Upgrading previous data file"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.Location = New System.Drawing.Point(50, 25)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(346, 53)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = "Beginning upgrade..."
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(322, 315)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'imgError
        '
        Me.imgError.Image = CType(resources.GetObject("imgError.Image"), System.Drawing.Image)
        Me.imgError.Location = New System.Drawing.Point(8, 46)
        Me.imgError.Name = "imgError"
        Me.imgError.Size = New System.Drawing.Size(32, 32)
        Me.imgError.TabIndex = 4
        Me.imgError.TabStop = False
        Me.imgError.Visible = False
        '
        'lstUpgradeData
        '
        Me.lstUpgradeData.BackColor = System.Drawing.SystemColors.Control
        Me.lstUpgradeData.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstUpgradeData.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colData, Me.colValue})
        Me.lstUpgradeData.FullRowSelect = True
        Me.lstUpgradeData.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstUpgradeData.Location = New System.Drawing.Point(12, 103)
        Me.lstUpgradeData.Name = "lstUpgradeData"
        Me.lstUpgradeData.Size = New System.Drawing.Size(390, 200)
        Me.lstUpgradeData.TabIndex = 6
        Me.lstUpgradeData.UseCompatibleStateImageBehavior = False
        Me.lstUpgradeData.View = System.Windows.Forms.View.Details
        '
        'colData
        '
        Me.colData.Text = "Data"
        Me.colData.Width = 280
        '
        'colValue
        '
        Me.colValue.Text = "Value"
        Me.colValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValue.Width = 80
        '
        'UpgradeWizard
        '
        Me.AcceptButton = Me.btnCancel
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(414, 347)
        Me.Controls.Add(Me.lstUpgradeData)
        Me.Controls.Add(Me.imgError)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgStandard)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UpgradeWizard"
        Me.ShowInTaskbar = False
        Me.Text = "Upgrade Data File"
        Me.TopMost = True
        CType(Me.imgStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgError, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents imgError As System.Windows.Forms.PictureBox
    Friend WithEvents lstUpgradeData As System.Windows.Forms.ListView
    Friend WithEvents colData As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents imgStandard As System.Windows.Forms.PictureBox

End Class
