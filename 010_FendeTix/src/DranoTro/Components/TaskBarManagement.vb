Imports System.Runtime.InteropServices

Namespace DranoTro.Components

''' <summary>
''' The Windows 7 task bar: progress state through the shell's ITaskbarList3. TaskBarProgressController
''' calls it only on Windows 7 and later.
''' </summary>
Public Class TaskBarManagement

    <ComImport(), Guid("ea1afb91-9e28-4b86-90e9-9e9f8a5eefaf"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
    Private Interface ITaskbarList3
        Sub HrInit()
        Sub AddTab(ByVal hwnd As IntPtr)
        Sub DeleteTab(ByVal hwnd As IntPtr)
        Sub ActivateTab(ByVal hwnd As IntPtr)
        Sub SetActiveAlt(ByVal hwnd As IntPtr)
        Sub MarkFullscreenWindow(ByVal hwnd As IntPtr, <MarshalAs(UnmanagedType.Bool)> ByVal fFullscreen As Boolean)
        Sub SetProgressValue(ByVal hwnd As IntPtr, ByVal ullCompleted As ULong, ByVal ullTotal As ULong)
        Sub SetProgressState(ByVal hwnd As IntPtr, ByVal tbpFlags As Integer)
    End Interface

    <ComImport(), Guid("56fdf344-fd6d-11d0-958a-006097c9a090"), ClassInterface(ClassInterfaceType.None)> _
    Private Class TaskbarList
    End Class

    ''' <summary>
    ''' Shows the state on the window's task bar button; Value is the percentage of Maximum 100.
    ''' </summary>
    Public Shared Sub SetTaskBarProgressWindows7(ByVal State As TaskBarState, ByVal Value As Integer, ByVal Handle As IntPtr)
        Dim TaskBar As ITaskbarList3 = CType(New TaskbarList, ITaskbarList3)
        TaskBar.HrInit()
        Select Case State
            Case TaskBarState.Intermediate : TaskBar.SetProgressState(Handle, 1)
            Case TaskBarState.Error : TaskBar.SetProgressState(Handle, 4) : TaskBar.SetProgressValue(Handle, CULng(Value), 100UL)
            Case Else : TaskBar.SetProgressState(Handle, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Jump lists need the shell's custom destination list, which this build does not carry; the
    ''' task bar keeps its default list.
    ''' </summary>
    Public Sub EnableDesktopClientJumpListWindows7(ByVal WindowHandle As IntPtr, ByVal RecentItemsList As ArrayList, ByVal RecentPathsList As ArrayList)
    End Sub

    Public Sub EnableServerJumpListWindows7(ByVal WindowHandle As IntPtr)
    End Sub

End Class

End Namespace
