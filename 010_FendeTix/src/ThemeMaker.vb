Namespace Global

    ''' <summary>
    ''' Gives a window the look of a system theme class (e.g. "Explorer" for list and tree views)
    ''' through uxtheme.dll. Where the system has no uxtheme (not Windows), the window keeps its look.
    ''' </summary>
    Public Class ThemeMaker

        Private Declare Unicode Function NativeSetWindowTheme Lib "uxtheme.dll" Alias "SetWindowTheme" (ByVal hWnd As IntPtr, ByVal pszSubAppName As String, ByVal pszSubIdList As String) As Integer

        ''' <summary>SubIdList 0 means no id list. Returns the HRESULT, or -1 without uxtheme.</summary>
        Public Shared Function SetWindowTheme(ByVal hWnd As IntPtr, ByVal SubAppName As String, ByVal SubIdList As Integer) As Integer
            Try
                Return NativeSetWindowTheme(hWnd, SubAppName, If(SubIdList = 0, Nothing, SubIdList.ToString))
            Catch ex As DllNotFoundException
                Return -1
            Catch ex As EntryPointNotFoundException
                Return -1
            End Try
        End Function

    End Class

End Namespace
