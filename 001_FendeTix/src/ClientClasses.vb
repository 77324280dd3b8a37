' Small classes of the desktop client that its forms use.

Namespace DranoTro.Components

    ''' <summary>The proxy the client goes through for the vendor's services (user and password encrypted).</summary>
    <Serializable()> Public Class ProxySettings
        Public Proxy_Address As String = ""
        Public Proxy_Port As Integer = 0
        Public Proxy_Username As String = ""
        Public Proxy_Password As String = ""
    End Class

    ''' <summary>Held by the session and written with the settings file.</summary>
    <Serializable()> Public Class LogOnInformation
    End Class

End Namespace

''' <summary>Tells whether the window glass of Windows Vista and 7 is there.</summary>
Public Class GlassMaker
    Public Function IsWindowsVista7() As Boolean
        Return Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major >= 6
    End Function
End Class

''' <summary>A check box (CheckText) with a line of description under it.</summary>
Public Class MagnoDescriptionCheck
    Inherits UserControl

    Private chkMain As New CheckBox
    Private lblDescription As New Label

    Public Sub New()
        chkMain.Dock = DockStyle.Top
        lblDescription.Dock = DockStyle.Fill
        lblDescription.Padding = New Padding(17, 0, 0, 0)
        Me.Controls.Add(lblDescription)
        Me.Controls.Add(chkMain)
    End Sub

    Public Property CheckText() As String
        Get
            Return chkMain.Text
        End Get
        Set(ByVal Value As String)
            chkMain.Text = Value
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
            Return chkMain.Checked
        End Get
        Set(ByVal Value As Boolean)
            chkMain.Checked = Value
        End Set
    End Property
End Class

''' <summary>
''' A panel of search criteria under a header line (Caption). Clicking the header, when
''' EnableHeaderClick is set, folds the panel to its header or opens it to MaximumHeight.
''' </summary>
Public Class ctrlSearchPanel
    Inherits MagnoPanel

    Private WithEvents lblCaption As New Label
    Public EnableHeaderClick As Boolean = True
    Public MaximumHeight As Integer = 100
    Private xMinimized As Boolean

    Public Sub New()
        lblCaption.Dock = DockStyle.Top
        lblCaption.Height = 20
        lblCaption.Font = New Font(Me.Font, FontStyle.Bold)
        Me.Controls.Add(lblCaption)
    End Sub

    Public Property Caption() As String
        Get
            Return lblCaption.Text
        End Get
        Set(ByVal Value As String)
            lblCaption.Text = Value
        End Set
    End Property

    Public Property Minimized() As Boolean
        Get
            Return xMinimized
        End Get
        Set(ByVal Value As Boolean)
            xMinimized = Value
            Me.Height = If(Value, lblCaption.Height, MaximumHeight)
        End Set
    End Property

    Private Sub lblCaption_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblCaption.Click
        If EnableHeaderClick Then Minimized = Not Minimized
    End Sub
End Class

''' <summary>A fixed dialog of the client, centred on its owner and without a task bar button.</summary>
Public Class ClientDialog
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
    End Sub
End Class

''' <summary>A dialog without buttons that shows the step under way (lblStatus).</summary>
Public Class ClientStatusDialog
    Inherits ClientDialog

    Friend WithEvents lblStatus As New Label

    Public Sub New()
        Me.ControlBox = False
        Me.ClientSize = New Size(360, 60)
        lblStatus.SetBounds(12, 20, 336, 20)
        Me.Controls.Add(lblStatus)
    End Sub
End Class
