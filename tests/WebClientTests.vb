Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports Xunit

' The web client's jobs (006) over HTTP on 127.0.0.1: the pages in bin/Web Client, served by the
' server's web host (FendeTix.Components.WebServer.Server) as the server starts it, with the SOAP
' port written into WebClientPort.cfg. The jobs that call the server need it running on 1988.
Public Class WebClientTests
    Private Shared ReadOnly Bin As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ".."))
    Private Shared ReadOnly Site As String = StartWebClient()
    Private Const NeedsServer As String = "needs the running server (002) on 127.0.0.1:1988"
    Private ReadOnly Cookies As New CookieContainer

    Private Shared Function StartWebClient() As String
        Dim Free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Free.Start()
        Dim Port As Integer = CType(Free.LocalEndpoint, IPEndPoint).Port
        Free.Stop()
        File.WriteAllText(Path.Combine(Bin, "Web Client", "WebClientPort.cfg"), "1988")
        Dim Host As New FendeTix.Components.WebServer.Server(Port, "/", Path.Combine(Bin, "Web Client"))
        Host.Start()
        Return "http://127.0.0.1:" & Port & "/"
    End Function

    Private Function Fetch(ByVal Url As String, Optional ByVal Form As String = Nothing, Optional ByVal UserAgent As String = Nothing) As String
        Dim Request = CType(WebRequest.Create(Site & Url), HttpWebRequest)
        Request.CookieContainer = Cookies
        Request.Timeout = 120000
        If UserAgent IsNot Nothing Then Request.UserAgent = UserAgent
        If Form IsNot Nothing Then
            Dim Body As Byte() = Encoding.UTF8.GetBytes(Form)
            Request.Method = "POST"
            Request.ContentType = "application/x-www-form-urlencoded"
            Request.GetRequestStream().Write(Body, 0, Body.Length)
        End If
        Using Response = Request.GetResponse(), Reader As New StreamReader(Response.GetResponseStream())
            Return Reader.ReadToEnd()
        End Using
    End Function

    ' Posts a page back as a browser does: its hidden fields, and the given values under the full
    ' names the page gives those controls.
    Private Function PostBack(ByVal Url As String, ByVal Page As String, ByVal ParamArray Values As String()) As String
        Dim Form As New StringBuilder
        For Each Hidden As Match In Regex.Matches(Page, "<input type=""hidden"" name=""([^""]*)"" id=""[^""]*"" value=""([^""]*)""")
            Form.Append(Hidden.Groups(1).Value & "=" & WebUtility.UrlEncode(WebUtility.HtmlDecode(Hidden.Groups(2).Value)) & "&")
        Next
        For i As Integer = 0 To Values.Length - 1 Step 2
            Dim Name As String = Regex.Match(Page, "name=""([^""]*" & Values(i) & ")""").Groups(1).Value
            Form.Append(WebUtility.UrlEncode(Name) & "=" & WebUtility.UrlEncode(Values(i + 1)) & "&")
        Next
        Return Fetch(Url, Form.ToString)
    End Function

    ' The web host serves the pages of bin/Web Client; a browser it does not support is told so.
    <Fact>
    Public Sub RedirectTellsAnOldBrowserItIsUnsupported()
        Dim Page As String = Fetch("Redirect.aspx", UserAgent:="Mozilla/4.7 [en] (WinNT; I)")
        Assert.Contains("unsupported web browser", Page)
    End Sub

    ' OK in the date-time selector hands the chosen date to the form that opened it.
    <Fact>
    Public Sub DateTimeSelectorHandsTheDateToTheOpener()
        Dim Page As String = Fetch("DateTimeSelector.aspx?FieldName=Work_Order_DateDue&Value=2026-03-04")
        Page = PostBack("DateTimeSelector.aspx?FieldName=Work_Order_DateDue", Page, "chkSpecifyTime", "on", "lstHours", "03", "lstMinutes", "05", "lstAmPm", "PM", "btnOK", "OK")
        Assert.Contains("opener.document.forms[0].submit();self.close();", Page)
    End Sub

    ' Password recovery asks for an address before it calls the server.
    <Fact>
    Public Sub PasswordRecoveryWithoutAnAddressAsksForOne()
        Dim Page As String = Fetch("PasswordRecovery.aspx")
        Page = PostBack("PasswordRecovery.aspx", Page, "txtEmail", " ", "btnSendPassword", "Send Password")
        Assert.Contains("Please specify a valid email address.", Page)
    End Sub

    <Fact(Skip:=NeedsServer)>
    Public Sub PasswordRecoveryOfAnUnknownAddressIsRefused()
        Dim Page As String = Fetch("PasswordRecovery.aspx")
        Page = PostBack("PasswordRecovery.aspx", Page, "txtEmail", "nobody@example.invalid", "btnSendPassword", "Send Password")
        Assert.Contains("could not be located", Page)
    End Sub

    ' A visitor who is not logged in gets the login form on the home page.
    <Fact(Skip:=NeedsServer)>
    Public Sub HomeShowsTheLoginFormToAVisitor()
        Dim Page As String = Fetch("Home.aspx")
        Assert.Contains("txtUsername", Page)
        Assert.DoesNotContain("Log Off", Page)
    End Sub

    ' Registration (from the login form's Register) creates the account and logs it in; a search
    ' that matches nothing then shows the no-results page.
    <Fact(Skip:=NeedsServer)>
    Public Sub RegistrationLogsTheNewUserInAndASearchForNothingFindsNoResults()
        Dim Name As String = "webclient" & DateTime.Now.Ticks
        Dim Page As String = PostBack("Home.aspx", Fetch("Home.aspx"), "btnRegister", "Register")
        Page = PostBack("Home.aspx?CurrentPage=8", Page, "User_Name\$ctl00", Name, "User_Password\$ctl00", "pw", "User_Email\$ctl00", Name & "@example.invalid", "btnSave", "Create")
        Assert.Contains("Log Off " & Name, Page)
        Page = Fetch("Home.aspx?CurrentPage=5")
        Page = PostBack("Home.aspx?CurrentPage=5", Page, "txtCriteria", "zzqqxx" & Name, "btnSeachItems", "Search")
        Assert.Contains("No results were found.", Page)
    End Sub

    <Fact(Skip:=NeedsServer)>
    Public Sub LoginWithAWrongPasswordIsRefused()
        Dim Page As String = Fetch("Home.aspx")
        Page = PostBack("Home.aspx", Page, "txtUsername", "nobody", "txtPassword", "wrong", "btnLogin", "Login")
        Assert.Contains("Incorrect username or password.", Page)
    End Sub
End Class
