Imports System.IO

''' <summary>
''' The web client's application. At its start it points the SOAP proxy at the server that hosts
''' it: the server writes its SOAP port into WebClientPort.cfg beside the pages.
''' </summary>
Public Class [Global]
    Inherits System.Web.HttpApplication

    Private Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        Dim PortFile As String = Path.Combine(HttpRuntime.AppDomainAppPath, "WebClientPort.cfg")
        If File.Exists(PortFile) Then
            dtMain.CurrentServiceURL = "http://localhost:" & CInt(File.ReadAllText(PortFile).Trim) & "/DranoTro.soap"
        End If
    End Sub
End Class
