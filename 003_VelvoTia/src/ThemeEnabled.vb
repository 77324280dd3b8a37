' Reads the current user's ThemeManager ThemeActive registry value: "0", the default when absent,
' or any read error gives False; anything else gives True.
Imports Microsoft.Win32
Public Class ThemeEnabled

    Public Shared Function ThemeEnabled2()
        Try
            Dim value As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\ThemeManager", "ThemeActive", "0")

            Select Case value
                Case 0
                    Return False
                Case Else
                    Return True
            End Select
        Catch
            Return False
        End Try
    End Function
End Class
