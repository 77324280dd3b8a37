' Shows an indeterminate progress strip. On each tick of tmrMain, progBar slides right across the
' control, and once past the right side it reappears just beyond the left edge. Animated starts
' and stops the timer, and EnableAnimation is a shortcut for starting it. The Load handler places
' the bar and picks its width from the OS version and theme state.
Imports System.Threading

Public Class DraderelProgress

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Variables "

    Private tempThread As Thread
    Private xAnimated As Boolean = False

#End Region

#Region " Methods & Functions "

    ''' <summary>
    ''' Setting False stops the timer and parks the bar one full width left of the edge, so the
    ''' strip looks empty; setting True resumes from wherever the bar sits.
    ''' </summary>
    Public Property Animated() As Boolean
        Get
            Animated = xAnimated
        End Get
        Set(ByVal Value As Boolean)
            xAnimated = Value
            If Value = False Then
                progBar.Left = 0 - progBar.Width
            End If
            tmrMain.Enabled = Value
        End Set
    End Property


#Region " XP Support "
    Private Structure DLLVERSIONINFO
        Friend cbSize, dwMajorVersion, dwMinorVersion, dwBuildNumber, dwPlatformID As Integer
    End Structure
    Private ReadOnly Property AppIsXPThemed() As Boolean
        Get
            ' A failure in either native call counts as not themed, and a major version below 6
            ' falls through to the default False.
            Try
                Dim info As New DLLVERSIONINFO
                ' DllGetVersion needs cbSize set before the call; for these five Integers that is
                ' 20 bytes.
                info.cbSize = Runtime.InteropServices.Marshal.SizeOf(info)
                DllGetVersion(info)
                If info.dwMajorVersion >= 6 Then
                    If IsAppThemed() Then
                        Return True
                    End If
                End If
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property


    <Runtime.InteropServices.DllImport("Comctl32.dll", EntryPoint:="DllGetVersion", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> Private Shared Function DllGetVersion(ByRef pdvi As DLLVERSIONINFO) As Integer
    End Function

    <Runtime.InteropServices.DllImport("uxtheme.dll", EntryPoint:="IsAppThemed", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> _
Private Shared Function IsAppThemed() As Boolean
    End Function

#End Region

    Public Sub EnableAnimation()
        Animated = True
    End Sub

    Private Sub tmrMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMain.Tick
        ' With a control width of 200, the bar moves 10 pixels a tick from -25 until Left reaches
        ' 200, then jumps back to minus its width, such as -54.
        If progBar.Left < Me.Width Then
            progBar.Left += 10
        Else
            progBar.Left = 0 - progBar.Width
        End If

    End Sub

#End Region


    Private Sub ctrlProgress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        progBar.Left = -25

        ' Only 5.x systems with minor 1 or above, when themed, get 57 pixels.
        If Environment.OSVersion.Version.Major = 5 And Environment.OSVersion.Version.Minor >= 1 Then
            If Not IsAppThemed Then
                progBar.Width = 54
            Else
                progBar.Width = 57
            End If
        Else
            progBar.Width = 54
        End If

    End Sub
End Class
