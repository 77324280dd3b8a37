Imports System.ComponentModel
Imports System.Threading

''' <summary>The tray icon of the client and the server: the Windows Forms tray icon, with balloons
''' that may be shown from any thread and a click event for them.</summary>
Public Class NotifyIcon
    Inherits Component

    Public Enum EBalloonIcon
        Info
        [Error]
    End Enum

    Private WithEvents varIcon As New System.Windows.Forms.NotifyIcon
    ' The thread that made the icon runs its window, so balloons are shown there.
    Private ReadOnly varContext As SynchronizationContext = SynchronizationContext.Current

    Public Event BalloonClick(ByVal sender As Object)
    Public Event DoubleClick As EventHandler

    Public Sub New()
    End Sub

    Public Sub New(ByVal Container As IContainer)
        Container.Add(Me)
    End Sub

    Public Property Icon() As Icon
        Get
            Return varIcon.Icon
        End Get
        Set(ByVal value As Icon)
            varIcon.Icon = value
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return varIcon.Visible
        End Get
        Set(ByVal value As Boolean)
            varIcon.Visible = value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return varIcon.Text
        End Get
        Set(ByVal value As String)
            varIcon.Text = value
        End Set
    End Property

    Public Property ContextMenu() As ContextMenu
        Get
            Return varIcon.ContextMenu
        End Get
        Set(ByVal value As ContextMenu)
            varIcon.ContextMenu = value
        End Set
    End Property

    Public Sub ShowBalloon(ByVal Icon As EBalloonIcon, ByVal Text As String, ByVal Title As String, ByVal Milliseconds As Integer)
        Dim TipIcon As ToolTipIcon = If(Icon = EBalloonIcon.Error, ToolTipIcon.Error, ToolTipIcon.Info)
        Dim Show As SendOrPostCallback = Sub(state) varIcon.ShowBalloonTip(Milliseconds, Title, Text, TipIcon)
        If varContext Is Nothing OrElse SynchronizationContext.Current Is varContext Then
            Show(Nothing)
        Else
            varContext.Post(Show, Nothing)
        End If
    End Sub

    Private Sub varIcon_BalloonTipClicked(ByVal sender As Object, ByVal e As EventArgs) Handles varIcon.BalloonTipClicked
        RaiseEvent BalloonClick(Me)
    End Sub

    Private Sub varIcon_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles varIcon.DoubleClick
        RaiseEvent DoubleClick(Me, e)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then varIcon.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
