' Locates the help folder beside the application's install folder and opens its HTML Application
' page, optionally at a named document, or shows a warning when that folder is missing.
Imports System.Windows.Forms

Namespace DranoTro.Components
Public Class HelpCenter
    ''' <summary>
    ''' Takes the parent of the startup folder and appends "\DranoTro Documentation"; a startup
    ''' folder ...\Product\bin gives ...\Product\DranoTro Documentation. Any exception gives "",
    ''' which Directory.Exists reports as missing.
    ''' </summary>
    Public Shared Function GenerateHelpCenterPath() As String
        Try

            Dim Dir_Current As String = Application.StartupPath
            Dim Dir_DranoTroFiles As String = System.IO.Directory.GetParent(Dir_Current).FullName
            Dim Dir_HelpCenter As String = Dir_DranoTroFiles & "\DranoTro Documentation"

            Return Dir_HelpCenter

        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Shared Sub ShowHelpCenter()
        Call ShowHelpCenter(Nothing)
    End Sub

    Public Shared Sub ShowHelpCenter(ByVal DocumentTitle As String)
        Cursor.Current = Cursors.WaitCursor
        Dim HelpPath As String = GenerateHelpCenterPath()
        If System.IO.Directory.Exists(HelpPath) = True Then
            Dim HTAFile As String = HelpPath & "\help.hta"  'hta = HTML Application
            ' Under VB string comparison an empty title equals Nothing, so both open the start
            ' page. Otherwise the argument is the quoted text Help:Title.htm, e.g. "Help:What's
            ' New.htm".
            If Not DocumentTitle = Nothing Then
                'Show help through HTA hosting, displaying the appropriate
                'document.
                System.Diagnostics.Process.Start(HTAFile, _
                    Chr(34) & "Help:" & DocumentTitle & ".htm" & Chr(34))
            Else
                'Show help through HTA hosting
                System.Diagnostics.Process.Start(HTAFile)
            End If

        Else
            MessageBox.Show("The DranoTro Help Center is either missing or is not " & _
            "presently installed.  Please contact your system administrator " & _
            "or reinstall the DranoTro System software.", Application.ProductName, _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If
        Cursor.Current = Cursors.Default
    End Sub

    Public Shared Sub ShowHelp_ConnectingToServer()
        ShowHelpCenter("Connecting to a DranoTro Server")
    End Sub

    Public Shared Sub ShowHelp_WhatsNew()
        ShowHelpCenter("What's New")
    End Sub

End Class
End Namespace
