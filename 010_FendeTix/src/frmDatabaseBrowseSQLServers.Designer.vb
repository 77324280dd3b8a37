Partial Class frmDatabaseBrowseSQLServers
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ' Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer. 
    ' Do not modify it using the code editor.
    Friend WithEvents pnlSearchingSqlServersStatus As System.Windows.Forms.Panel
    Friend WithEvents lblSearchSqlServersStatus As System.Windows.Forms.Label
    Friend WithEvents progSearchingSqlServers As DraderelProgressCool
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lstSQLServers As MagnoListBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDatabaseBrowseSQLServers))
        Me.pnlSearchingSqlServersStatus = New System.Windows.Forms.Panel
        Me.lblSearchSqlServersStatus = New System.Windows.Forms.Label
        Me.progSearchingSqlServers = New DraderelProgressCool
        Me.Label11 = New System.Windows.Forms.Label
        Me.lstSQLServers = New MagnoListBox
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.pnlSearchingSqlServersStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSearchingSqlServersStatus
        '
        Me.pnlSearchingSqlServersStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSearchingSqlServersStatus.BackColor = System.Drawing.SystemColors.Window
        Me.pnlSearchingSqlServersStatus.Controls.Add(Me.lblSearchSqlServersStatus)
        Me.pnlSearchingSqlServersStatus.Controls.Add(Me.progSearchingSqlServers)
        Me.pnlSearchingSqlServersStatus.Location = New System.Drawing.Point(13, 38)
        Me.pnlSearchingSqlServersStatus.Name = "pnlSearchingSqlServersStatus"
        Me.pnlSearchingSqlServersStatus.Size = New System.Drawing.Size(424, 243)
        Me.pnlSearchingSqlServersStatus.TabIndex = 309
        '
        'lblSearchSqlServersStatus
        '
        Me.lblSearchSqlServersStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSearchSqlServersStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSearchSqlServersStatus.Location = New System.Drawing.Point(90, 99)
        Me.lblSearchSqlServersStatus.Name = "lblSearchSqlServersStatus"
        Me.lblSearchSqlServersStatus.Size = New System.Drawing.Size(251, 15)
        Me.lblSearchSqlServersStatus.TabIndex = 24
        Me.lblSearchSqlServersStatus.Text = "Searching for existing instances..."
        Me.lblSearchSqlServersStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'progSearchingSqlServers
        '
        Me.progSearchingSqlServers.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.progSearchingSqlServers.CurrentlyEnabled = True
        Me.progSearchingSqlServers.CurrentStep = 5
        Me.progSearchingSqlServers.Location = New System.Drawing.Point(134, 120)
        Me.progSearchingSqlServers.Name = "progSearchingSqlServers"
        Me.progSearchingSqlServers.Size = New System.Drawing.Size(149, 25)
        Me.progSearchingSqlServers.TabIndex = 23
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Location = New System.Drawing.Point(8, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(370, 20)
        Me.Label11.TabIndex = 308
        Me.Label11.Text = "Select an SQL Server or MSDE instance from the list below."
        '
        'lstSQLServers
        '
        Me.lstSQLServers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstSQLServers.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstSQLServers.Image = CType(resources.GetObject("lstSQLServers.Image"), System.Drawing.Image)
        Me.lstSQLServers.ListBoxType = DraderelListBoxType.Standard
        Me.lstSQLServers.Location = New System.Drawing.Point(10, 35)
        Me.lstSQLServers.Name = "lstSQLServers"
        Me.lstSQLServers.Size = New System.Drawing.Size(430, 248)
        Me.lstSQLServers.TabIndex = 29
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(283, 294)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.TabIndex = 310
        Me.btnSelect.Text = "&Select"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(365, 294)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 311
        Me.btnCancel.Text = "&Cancel"
        '
        'frmDatabaseBrowseSQLServers
        '
        Me.AcceptButton = Me.btnSelect
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(452, 327)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.pnlSearchingSqlServersStatus)
        Me.Controls.Add(Me.lstSQLServers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatabaseBrowseSQLServers"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Browse for Database Server Instance"
        Me.pnlSearchingSqlServersStatus.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
