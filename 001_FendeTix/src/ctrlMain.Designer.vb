<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlMain
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lstMain As FendeTix.ListViewDoubleBuffered
    Friend WithEvents pnlFenraNors As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlFenraNors = New System.Windows.Forms.Panel()
        Me.lstMain = New FendeTix.ListViewDoubleBuffered()
        Me.pnlFenraNors.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFenraNors
        '
        Me.pnlFenraNors.Controls.Add(Me.lstMain)
        Me.pnlFenraNors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFenraNors.Location = New System.Drawing.Point(0, 0)
        Me.pnlFenraNors.Name = "pnlFenraNors"
        Me.pnlFenraNors.Size = New System.Drawing.Size(567, 793)
        Me.pnlFenraNors.TabIndex = 326
        '
        'lstMain
        '
        Me.lstMain.AllowDrop = True
        Me.lstMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstMain.FullRowSelect = True
        Me.lstMain.GridLines = True
        Me.lstMain.HideSelection = False
        Me.lstMain.Location = New System.Drawing.Point(9, 10)
        Me.lstMain.Name = "lstMain"
        Me.lstMain.Size = New System.Drawing.Size(548, 772)
        Me.lstMain.TabIndex = 321
        Me.lstMain.UseCompatibleStateImageBehavior = False
        Me.lstMain.View = System.Windows.Forms.View.Details
        '
        'ctrlMain
        '
        Me.Controls.Add(Me.pnlFenraNors)
        Me.Name = "ctrlMain"
        Me.Size = New System.Drawing.Size(567, 793)
        Me.pnlFenraNors.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
