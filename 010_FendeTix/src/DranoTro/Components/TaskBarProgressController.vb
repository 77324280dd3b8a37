' Static wrappers that forward taskbar progress states and jump-list setup to TaskBarManagement
' only when IsWindows7 reports true. Every wrapper swallows exceptions, so on other systems or on
' failure the caller sees no effect and gets no error. The progress setters call a shared
' TaskBarManagement method with the given window handle and a fixed value of 100. The jump-list
' setters create a fresh TaskBarManagement instance on each call.
Imports System.ComponentModel: Imports Microsoft.WindowsAPICodePack.Net: Imports Microsoft.WindowsAPICodePack.Taskbar
Namespace DranoTro.Components
Public Class TaskBarProgressController


    ''' <summary>
    ''' True only when the OS major version is 6 and the minor is 1 or higher; e.g. 6.1 and 6.2
    ''' pass, while 6.0 and 10.0 fail because the major must be exactly 6.
    ''' </summary>
    Shared Function IsWindows7() As Boolean
        Try
            If System.Environment.OSVersion.Version.Major = 6 Then
                If System.Environment.OSVersion.Version.Minor >= 1 Then
                    IsWindows7 = True
                Else
                    IsWindows7 = False
                End If
            Else
                IsWindows7 = False
            End If
        Catch ex As Exception
            IsWindows7 = False
        End Try
    End Function

    Shared Sub SetIntermediate(ByVal Handle As IntPtr)
        Try
            If IsWindows7() Then TaskBarManagement.SetTaskBarProgressWindows7(TaskBarState.Intermediate, 100, Handle)
        Catch ex As Exception

        End Try
    End Sub

    Shared Sub SetNone(ByVal Handle As IntPtr)
        Try
            If IsWindows7() Then TaskBarManagement.SetTaskBarProgressWindows7(TaskBarState.None, 100, Handle)
        Catch ex As Exception

        End Try
    End Sub

    Shared Sub SetError(ByVal Handle As IntPtr)
        Try
            If IsWindows7() Then TaskBarManagement.SetTaskBarProgressWindows7(TaskBarState.Error, 100, Handle)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both lists are handed through unchanged; how recent items pair with paths is left to
    ''' TaskBarManagement.
    ''' </summary>
    Shared Sub EnableDesktopClientJumpList(ByVal WindowHandle As IntPtr, ByVal RecentItemsList As ArrayList, ByVal RecentPathsList As ArrayList)
        Try
            If IsWindows7() Then
                Dim TaskBarManager As New DranoTro.Components.TaskBarManagement
                TaskBarManager.EnableDesktopClientJumpListWindows7(WindowHandle, RecentItemsList, RecentPathsList)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Shared Sub EnableServerJumpList(ByVal WindowHandle As IntPtr)
        Try
            If IsWindows7() Then
                Dim TaskBarManager As New DranoTro.Components.TaskBarManagement
                TaskBarManager.EnableServerJumpListWindows7(WindowHandle)
            End If
        Catch ex As Exception

        End Try
    End Sub


End Class
End Namespace
