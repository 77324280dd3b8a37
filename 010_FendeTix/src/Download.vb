Imports System.Net

Namespace DranoTro.Components

    ''' <summary>
    ''' Downloads a file in the background and reports progress (OnDownload), success (OnComplete)
    ''' or failure (OnError) on the thread that called BeginDownload.
    ''' </summary>
    Public Class Download
        Inherits System.ComponentModel.Component

        Public Event OnComplete()
        Public Event OnError()
        Public Event OnDownload(ByVal PercentComplete As Double, ByVal BytesRead As Long, ByVal TotalBytes As Long)

        Public Property DownloadURL As String
        Public Property DownloadDestination As String
        Public Property DownloadBytesRead As Long
        Public Property DownloadTotalBytes As Long
        Public Property DownloadPercentComplete As Double

        Private WithEvents varClient As WebClient

        Public Sub BeginDownload(ByVal URL As String, ByVal Destination As String)
            AbortDownload()
            DownloadURL = URL
            DownloadDestination = Destination
            DownloadBytesRead = 0
            DownloadTotalBytes = 0
            DownloadPercentComplete = 0
            varClient = New WebClient
            varClient.DownloadFileAsync(New Uri(URL), Destination)
        End Sub

        Public Sub AbortDownload()
            If varClient IsNot Nothing Then
                Dim client As WebClient = varClient
                varClient = Nothing
                client.CancelAsync()
                client.Dispose()
            End If
        End Sub

        Private Sub varClient_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles varClient.DownloadProgressChanged
            DownloadBytesRead = e.BytesReceived
            DownloadTotalBytes = e.TotalBytesToReceive
            DownloadPercentComplete = e.ProgressPercentage
            RaiseEvent OnDownload(DownloadPercentComplete, DownloadBytesRead, DownloadTotalBytes)
        End Sub

        Private Sub varClient_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles varClient.DownloadFileCompleted
            varClient = Nothing
            If e.Cancelled Then Return
            If e.Error Is Nothing Then RaiseEvent OnComplete() Else RaiseEvent OnError()
        End Sub

    End Class

End Namespace
