<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatisticsViewer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lstStatistics As FendeTix.ListViewDoubleBuffered
    Friend WithEvents varStatistic As System.Windows.Forms.ColumnHeader
    Friend WithEvents colStatValue As System.Windows.Forms.ColumnHeader

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmStatisticsViewer))
        Me.lstStatistics = New FendeTix.ListViewDoubleBuffered
        Me.varStatistic = New System.Windows.Forms.ColumnHeader
        Me.colStatValue = New System.Windows.Forms.ColumnHeader
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstFilter = New System.Windows.Forms.ComboBox
        Me.tmr = New System.Windows.Forms.Timer(Me.components)
        Me.MagnoPanel1 = New MagnoPanel
        Me.MagnoPanel2 = New MagnoPanel
        Me.MagnoPanel3 = New MagnoPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstStatistics
        '
        Me.lstStatistics.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstStatistics.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.varStatistic, Me.colStatValue})
        Me.lstStatistics.Location = New System.Drawing.Point(11, 40)
        Me.lstStatistics.Name = "lstStatistics"
        Me.lstStatistics.Size = New System.Drawing.Size(665, 391)
        Me.lstStatistics.TabIndex = 1
        Me.lstStatistics.View = System.Windows.Forms.View.Details
        '
        'varStatistic
        '
        Me.varStatistic.Text = "Statistic"
        Me.varStatistic.Width = 200
        '
        'colStatValue
        '
        Me.colStatValue.Text = "Value"
        Me.colStatValue.Width = 200
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(11, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Filter By:"
        '
        'lstFilter
        '
        Me.lstFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFilter.Location = New System.Drawing.Point(79, 10)
        Me.lstFilter.Name = "lstFilter"
        Me.lstFilter.Size = New System.Drawing.Size(597, 21)
        Me.lstFilter.Sorted = True
        Me.lstFilter.TabIndex = 3
        '
        'tmr
        '
        Me.tmr.Enabled = True
        Me.tmr.Interval = 200
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.White
        Me.MagnoPanel1.Controls.Add(Me.lstFilter)
        Me.MagnoPanel1.Controls.Add(Me.Label1)
        Me.MagnoPanel1.Controls.Add(Me.lstStatistics)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.LightBlueMode
        Me.MagnoPanel1.Size = New System.Drawing.Size(690, 441)
        Me.MagnoPanel1.TabIndex = 4
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.White
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel3)
        Me.MagnoPanel2.Controls.Add(Me.btnCancel)
        Me.MagnoPanel2.Controls.Add(Me.btnPrint)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 441)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = TheMagnoPanelColor.LightBlueMode
        Me.MagnoPanel2.Size = New System.Drawing.Size(690, 50)
        Me.MagnoPanel2.TabIndex = 5
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = TheMagnoPanelColor.BlueColored
        Me.MagnoPanel3.Size = New System.Drawing.Size(690, 1)
        Me.MagnoPanel3.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(601, 13)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Close"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(519, 13)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "&Print"
        '
        'frmStatisticsViewer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(690, 491)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmStatisticsViewer"
        Me.Text = "Statistics Viewer"
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstFilter As System.Windows.Forms.ComboBox
    Friend WithEvents tmr As System.Windows.Forms.Timer
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents MagnoPanel2 As MagnoPanel
    Friend WithEvents MagnoPanel3 As MagnoPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
End Class
