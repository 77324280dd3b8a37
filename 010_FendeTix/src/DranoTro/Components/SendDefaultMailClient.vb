''' <summary>
''' Opens a new message in the user's default mail client, with the attachments where the client
''' takes them (xdg-email on Unix; a mailto: link elsewhere, which carries no attachments).
''' </summary>
Public Class SendDefaultMailClient

    Public Shared Function SendMail(ByVal [To] As String, ByVal Subject As String, ByVal Body As String, ByVal Attachments() As String) As Boolean
        Try
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Dim Arguments As New System.Text.StringBuilder
                ' xdg-email writes each line break of the body as CR LF itself.
                Arguments.Append("--utf8 --subject " & Quote(Subject) & " --body " & Quote(If(Body, "").Replace(vbCrLf, vbLf)))
                If Attachments IsNot Nothing Then
                    For Each Attachment As String In Attachments
                        If Not String.IsNullOrEmpty(Attachment) Then Arguments.Append(" --attach " & Quote(Attachment))
                    Next
                End If
                ' xdg-email refuses an empty recipient: with none, the user fills it in within the mail client.
                If Not String.IsNullOrEmpty([To]) Then Arguments.Append(" " & Quote([To]))
                Process.Start("xdg-email", Arguments.ToString)
            Else
                Process.Start("mailto:" & Uri.EscapeDataString(If([To], "")) & "?subject=" & Uri.EscapeDataString(If(Subject, "")) & "&body=" & Uri.EscapeDataString(If(Body, "")))
            End If
            Return True
        Catch ex As Exception
            dtFunctions.GenerateSystemLogEntry(ex)
            Return False
        End Try
    End Function

    Private Shared Function Quote(ByVal Text As String) As String
        Return """" & If(Text, "").Replace("\", "\\").Replace("""", "\""") & """"
    End Function

End Class
