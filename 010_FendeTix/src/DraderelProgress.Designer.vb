<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DraderelProgress
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents progMain As System.Windows.Forms.ProgressBar

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents progBar As FendeTix.ctrlProgress_Bar
    Friend WithEvents CtrlProgBarLeft1 As FendeTix.ctrlProgBarLeft
    Friend WithEvents CtrlProgBarRight1 As FendeTix.ctrlProgBarRight
    Friend WithEvents tmrMain As System.Windows.Forms.Timer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.progMain = New System.Windows.Forms.ProgressBar()
        Me.progBar = New FendeTix.ctrlProgress_Bar()
        Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.CtrlProgBarLeft1 = New FendeTix.ctrlProgBarLeft()
        Me.CtrlProgBarRight1 = New FendeTix.ctrlProgBarRight()
        Me.SuspendLayout()
        '
        'progMain
        '
        Me.progMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progMain.Location = New System.Drawing.Point(1, 1)
        Me.progMain.Name = "progMain"
        Me.progMain.Size = New System.Drawing.Size(331, 22)
        Me.progMain.TabIndex = 0
        '
        'progBar
        '
        Me.progBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.progBar.Location = New System.Drawing.Point(70, 2)
        Me.progBar.Name = "progBar"
        Me.progBar.Size = New System.Drawing.Size(57, 20)
        Me.progBar.TabIndex = 1
        '
        'tmrMain
        '
        Me.tmrMain.Interval = 25
        '
        'CtrlProgBarLeft1
        '
        Me.CtrlProgBarLeft1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CtrlProgBarLeft1.Location = New System.Drawing.Point(0, 1)
        Me.CtrlProgBarLeft1.Name = "CtrlProgBarLeft1"
        Me.CtrlProgBarLeft1.Size = New System.Drawing.Size(3, 23)
        Me.CtrlProgBarLeft1.TabIndex = 3
        '
        'CtrlProgBarRight1
        '
        Me.CtrlProgBarRight1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlProgBarRight1.Location = New System.Drawing.Point(330, 1)
        Me.CtrlProgBarRight1.Name = "CtrlProgBarRight1"
        Me.CtrlProgBarRight1.Size = New System.Drawing.Size(3, 23)
        Me.CtrlProgBarRight1.TabIndex = 4
        '
        'ctrlProgress
        '
        Me.Controls.Add(Me.CtrlProgBarRight1)
        Me.Controls.Add(Me.CtrlProgBarLeft1)
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.progMain)
        Me.Name = "ctrlProgress"
        Me.Size = New System.Drawing.Size(333, 23)
        Me.ResumeLayout(False)

    End Sub

End Class
