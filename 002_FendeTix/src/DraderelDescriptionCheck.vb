''' <summary>
''' A check box with a bold caption (CheckText) and a line of explanation (CheckDescription) under
''' it, as the folder permission dialog shows each right.
''' </summary>
Public Class DraderelDescriptionCheck
    Inherits System.Windows.Forms.UserControl

    Friend chkCheck As New System.Windows.Forms.CheckBox
    Friend lblDescription As New System.Windows.Forms.Label

    Public Sub New()
        chkCheck.Location = New System.Drawing.Point(8, 4)
        chkCheck.AutoSize = True
        chkCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblDescription.Location = New System.Drawing.Point(26, 24)
        lblDescription.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom
        lblDescription.Size = New System.Drawing.Size(Width - 30, Height - 26)
        Controls.Add(chkCheck)
        Controls.Add(lblDescription)
    End Sub

    Public Property CheckText() As String
        Get
            Return chkCheck.Text
        End Get
        Set(ByVal Value As String)
            chkCheck.Text = Value
        End Set
    End Property

    Public Property CheckDescription() As String
        Get
            Return lblDescription.Text
        End Get
        Set(ByVal Value As String)
            lblDescription.Text = Value
        End Set
    End Property

    Public Property Checked() As Boolean
        Get
            Return chkCheck.Checked
        End Get
        Set(ByVal Value As Boolean)
            chkCheck.Checked = Value
        End Set
    End Property

End Class
