Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Diagnostics
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports FendeTix
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Data
Imports Xunit

' The web client's jobs (006) over HTTP on 127.0.0.1: the server (002) is started from bin/ as the
' program starts it, on the database of the shared CoreDatabase fixture, with its integrated web
' server enabled on a free web-client port from its settings; it serves the pages of bin/Web Client
' and writes its SOAP port into WebClientPort.cfg for them. It ends with the tests.
Public Class WebClientServer
    Implements IDisposable
    Private Shared ReadOnly Bin As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ".."))
    Private ReadOnly ConfigFile As String = Path.Combine(Bin, "Database Configuration Settings.xml")
    Private ReadOnly SavedConfig As Byte() = If(File.Exists(ConfigFile), File.ReadAllBytes(ConfigFile), Nothing)
    Private ReadOnly SavedPort As Integer = DataManagement.Session.Settings_WebClientTCPipPort
    Private ReadOnly SavedSmtp As String = DataManagement.Session.Settings_Email_SMTP
    Private ReadOnly SavedSmtpPort As String = DataManagement.Session.Settings_Email_SMTP_Port
    ' The server's SMTP setting points at this port on 127.0.0.1, where a test starts a sink.
    Public ReadOnly SmtpPort As Integer = FreePort()
    Private Started As Process
    Public ReadOnly Site As String
    ' A user who logs in on the web client.
    Public ReadOnly UserName As String = "web" & Guid.NewGuid.ToString("N").Substring(0, 12)

    Friend Shared Function Listening(ByVal Port As Integer) As Boolean
        Using Probe As New Sockets.TcpClient
            Try
                Probe.Connect("127.0.0.1", Port)
                Return True
            Catch ex As Sockets.SocketException
                Return False
            End Try
        End Using
    End Function

    Public Shared Function FreePort() As Integer
        Dim Free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Free.Start()
        FreePort = CType(Free.LocalEndpoint, IPEndPoint).Port
        Free.Stop()
    End Function

    Public Sub New()
        Dim Port As Integer = FreePort()
        Site = "http://127.0.0.1:" & Port & "/"
        Assert.Equal(TheRequestResponse.True, UserManagement.User_Create(New User With {
            .User_Name = UserName, .User_Password = "secret", .User_Type = TheUserType.Administrator, .Path = "\Users"}).Response)
        Dim OnForms As String() = {"VisibleOnWebClientSubmitForm", "EditableOnWebClientSubmitForm", "VisibleOnWebClientEditForm", "EditableOnWebClientEditForm", "VisibleInSearchResults"}
        ' The editor's one page for users' forms is "Create New Account".
        ShowOnWebClient(TheObjectType.User, {"VisibleOnWebClientSubmitForm", "EditableOnWebClientSubmitForm"}, "User_Name", "User_Password", "User_Email")
        ShowOnWebClient(TheObjectType.WorkOrder, OnForms, "Work_Order_Summary", "work_orders_attachments", "Work_Order_Priority", "Work_Order_Description")
        ShowOnWebClient(TheObjectType.WorkOrder, {"VisibleInSearchResults", "VisibleInHistory"}, "Identifier", "Work_Order_Summary")
        ' Through the session the tests' own saves write, so that none of them brings the old port back.
        DataManagement.Session.Settings_WebClientTCPipPort = Port
        DataManagement.Session.Settings_Email_SMTP = "127.0.0.1"
        DataManagement.Session.Settings_Email_SMTP_Port = SmtpPort
        Assert.Equal(TheRequestResponse.True, SessionManagement.Session_Save(DataManagement.Session))
        Dim Database As New DatabaseConfigurationSettings With {.DatabaseType = DbType.MySql, .DatabaseProvider = DbProvider.MySql,
            .DatabaseAuthenticationType = DatabaseConfigurationSettings.AuthenticationType.DatabaseAuthentication,
            .DatabaseServer = "127.0.0.1", .DatabaseUsername = "root", .DatabasePassword = "", .DatabaseName = "dranotro"}
        Using Writer As New StreamWriter(ConfigFile)
            Dim Serializer As New Xml.Serialization.XmlSerializer(GetType(DatabaseConfigurationSettings))
            Serializer.Serialize(Writer, Database)
        End Using
        Dim Start As New ProcessStartInfo("mono", """" & Path.Combine(Bin, "DranoTro Server.exe") & """")
        Start.UseShellExecute = False
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        Started = Process.Start(Start)
        For i As Integer = 1 To 120
            Thread.Sleep(1000)
            If Listening(Port) Then Exit Sub
        Next
    End Sub

    ' Shows the fields on the web client's forms and search results, as the server's web-client
    ' field editor does.
    Private Shared Sub ShowOnWebClient(ByVal ObjectType As TheObjectType, ByVal Settings As String(), ByVal ParamArray ReferenceNames As String())
        For Each Name As String In ReferenceNames
            Dim Definition As Fields.FieldDefinition = FieldManagement.Field_Retrieve(Name, ObjectType)
            For Each Setting As String In Settings
                If Not Definition.Field_Properties.Contains(Setting) Then Definition.Field_Properties.Add(Setting)
            Next
            FieldManagement.Field_Update(Name, Definition, False)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Started.HasExited Then Started.Kill() : Started.WaitForExit()
        Started.WaitForExit(30000)
        If SavedConfig Is Nothing Then File.Delete(ConfigFile) Else File.WriteAllBytes(ConfigFile, SavedConfig)
        DataManagement.Session.Settings_WebClientTCPipPort = SavedPort
        DataManagement.Session.Settings_Email_SMTP = SavedSmtp
        DataManagement.Session.Settings_Email_SMTP_Port = SavedSmtpPort
        SessionManagement.Session_Save(DataManagement.Session)
    End Sub
End Class

' A mail sink on 127.0.0.1 (Python's smtpd), which prints each message it receives.
Public Class SmtpSink
    Implements IDisposable
    Private ReadOnly Sink As Process
    Private ReadOnly Output As New StringBuilder

    Public Sub New(ByVal Port As Integer)
        Sink = Process.Start(New ProcessStartInfo("python3", "-u -m smtpd -n -c DebuggingServer 127.0.0.1:" & Port) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        AddHandler Sink.OutputDataReceived, Sub(Sender, Line)
                                                SyncLock Output
                                                    Output.AppendLine(Line.Data)
                                                End SyncLock
                                            End Sub
        Sink.BeginOutputReadLine()
        Thread.Sleep(1000)
    End Sub

    Public ReadOnly Property Received As String
        Get
            SyncLock Output
                Return Output.ToString
            End SyncLock
        End Get
    End Property

    ' Whether a message holding the text arrives within 30 seconds.
    Public Function Mailed(ByVal Text As String) As Boolean
        For i As Integer = 1 To 60
            If Received.Contains(Text) Then Return True
            Thread.Sleep(500)
        Next
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Sink.HasExited Then Sink.Kill()
    End Sub
End Class

<Collection("CoreDatabase")>
Public Class WebClientTests
    Implements IClassFixture(Of WebClientServer)
    Private ReadOnly Site As String
    Private ReadOnly UserName As String
    Private ReadOnly SmtpPort As Integer
    Private ReadOnly Cookies As New CookieContainer

    Public Sub New(Database As CoreDatabase, Server As WebClientServer)
        Site = Server.Site
        UserName = Server.UserName
        SmtpPort = Server.SmtpPort
    End Sub

    Private Function LogIn(ByVal Name As String, ByVal Password As String) As String
        Return PostBack("Home.aspx", Fetch("Home.aspx"), "txtUsername", Name, "txtPassword", Password, "btnLogin", "Login")
    End Function

    Private Function Fetch(ByVal Url As String, Optional ByVal Form As String = Nothing, Optional ByVal UserAgent As String = Nothing, Optional ByVal ContentType As String = "application/x-www-form-urlencoded") As String
        Dim Request = CType(WebRequest.Create(Site & Url), HttpWebRequest)
        Request.CookieContainer = Cookies
        Request.Timeout = 120000
        If UserAgent IsNot Nothing Then Request.UserAgent = UserAgent
        If Form IsNot Nothing Then
            Dim Body As Byte() = Encoding.UTF8.GetBytes(Form)
            Request.Method = "POST"
            Request.ContentType = ContentType
            Request.GetRequestStream().Write(Body, 0, Body.Length)
        End If
        Using Response = Request.GetResponse(), Reader As New StreamReader(Response.GetResponseStream())
            Return Reader.ReadToEnd()
        End Using
    End Function

    ' Posts a page back as a browser does: the hidden fields of its first form, and the given values
    ' under the full names the page gives those controls.
    Private Function PostBack(ByVal Url As String, ByVal Page As String, ByVal ParamArray Values As String()) As String
        Dim Form As New StringBuilder
        For Each Field As KeyValuePair(Of String, String) In FormFields(Page, Values)
            Form.Append(WebUtility.UrlEncode(Field.Key) & "=" & WebUtility.UrlEncode(Field.Value) & "&")
        Next
        Return Fetch(Url, Form.ToString)
    End Function

    ' The hidden fields of the page's first form, and the given values under the full names the
    ' page gives those controls.
    Private Shared Function FormFields(ByVal Page As String, ByVal Values As String()) As List(Of KeyValuePair(Of String, String))
        Dim Fields As New List(Of KeyValuePair(Of String, String))
        Page = Page.Substring(0, Page.IndexOf("</form>"))
        For Each Hidden As Match In Regex.Matches(Page, "<input type=""hidden"" name=""([^""]*)"" id=""[^""]*"" value=""([^""]*)""")
            If Array.IndexOf(Values, Hidden.Groups(1).Value) < 0 Then Fields.Add(New KeyValuePair(Of String, String)(Hidden.Groups(1).Value, WebUtility.HtmlDecode(Hidden.Groups(2).Value)))
        Next
        For i As Integer = 0 To Values.Length - 1 Step 2
            Fields.Add(New KeyValuePair(Of String, String)(Regex.Match(Page, "name=""([^""]*" & Values(i) & ")""").Groups(1).Value, Values(i + 1)))
        Next
        Return Fields
    End Function

    ' Posts a page back with a file chosen in its file field, as a browser does (multipart).
    Private Function Upload(ByVal Url As String, ByVal Page As String, ByVal FileField As String, ByVal FileName As String, ByVal Content As String, ByVal ParamArray Values As String()) As String
        Dim Boundary As String = "----" & Guid.NewGuid.ToString("N")
        Dim Form As New StringBuilder
        For Each Field As KeyValuePair(Of String, String) In FormFields(Page, Values)
            Form.Append("--" & Boundary & vbCrLf & "Content-Disposition: form-data; name=""" & Field.Key & """" & vbCrLf & vbCrLf & Field.Value & vbCrLf)
        Next
        Form.Append("--" & Boundary & vbCrLf & "Content-Disposition: form-data; name=""" & FileField & """; filename=""" & FileName & """" & vbCrLf & "Content-Type: application/octet-stream" & vbCrLf & vbCrLf & Content & vbCrLf & "--" & Boundary & "--" & vbCrLf)
        Return Fetch(Url, Form.ToString, ContentType:="multipart/form-data; boundary=" & Boundary)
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

    ' An address that no user holds is reported as not located.
    <Fact>
    Public Sub PasswordRecoveryOfAnUnknownAddressIsRefused()
        Dim Page As String = Fetch("PasswordRecovery.aspx")
        Page = PostBack("PasswordRecovery.aspx", Page, "txtEmail", "nobody@example.invalid", "btnSendPassword", "Send Password")
        Assert.Contains("could not be located", Page)
    End Sub

    ' A known address is sent its user's password, by mail through the server's SMTP setting (a sink
    ' on 127.0.0.1).
    <Fact>
    Public Sub PasswordRecoveryMailsThePassword()
        Dim Name As String = "recover" & Guid.NewGuid.ToString("N").Substring(0, 12)
        Assert.Equal(TheRequestResponse.True, UserManagement.User_Create(New User With {.User_Name = Name, .User_Password = "pw" & Name, .User_Email = Name & "@example.test", .User_Type = TheUserType.Customer, .Path = "\Users"}).Response)
        Using Sink As New SmtpSink(SmtpPort)
            Dim Page As String = PostBack("PasswordRecovery.aspx", Fetch("PasswordRecovery.aspx"), "txtEmail", Name & "@example.test", "btnSendPassword", "Send Password")
            Assert.Contains("Your password was sent to your email address.", Page)
            Assert.True(Sink.Mailed("pw" & Name))
            Assert.Contains("To: " & Name & "@example.test", Sink.Received)
        End Using
    End Sub

    ' A visitor who is not logged in gets the login form on the home page.
    <Fact>
    Public Sub HomeShowsTheLoginFormToAVisitor()
        Dim Page As String = Fetch("Home.aspx")
        Assert.Contains("txtUsername", Page)
        Assert.DoesNotContain("Log Off", Page)
    End Sub

    ' Registration (from the login form's Register) creates the account and logs it in; a search
    ' that matches nothing then shows the no-results page.
    <Fact>
    Public Sub RegistrationLogsTheNewUserInAndASearchForNothingFindsNoResults()
        Dim Name As String = "webclient" & DateTime.Now.Ticks
        Dim Page As String = PostBack("Home.aspx", Fetch("Home.aspx"), "btnRegister", "Register")
        Page = PostBack("Home.aspx?CurrentPage=8", Page, "User_Name\$ctl00", Name, "User_Password\$ctl00", "pw", "User_Email\$ctl00", Name & "@example.invalid", "btnSave", "Create")
        Assert.Contains("Log Off " & Name, Page)
        Page = Fetch("Home.aspx?CurrentPage=5")
        Page = PostBack("Home.aspx?CurrentPage=5", Page, "txtCriteria", "zzqqxx" & Name, "btnSeachItems", "Search")
        Assert.Contains("No results were found.", Page)
    End Sub

    ' Log in shows the user beside Log Off; Log Off ends the session and shows the login form again.
    <Fact>
    Public Sub LoginShowsTheUserAndLogOffEndsTheSession()
        Dim Page As String = LogIn(UserName, "secret")
        Assert.Contains("Log Off " & UserName, Page)
        Page = PostBack("Home.aspx", Page, "__EVENTTARGET", "lblLogOff")
        Assert.Contains("txtUsername", Page)
        Assert.DoesNotContain("Log Off", Page)
    End Sub

    ' A link's log-in takes the user name from the address and the password only from a posted
    ' form, not from the address.
    <Fact>
    Public Sub LinkLoginTakesThePasswordOnlyFromAPostedForm()
        Assert.DoesNotContain("Log Off " & UserName, Fetch("Home.aspx?username=" & UserName & "&password=secret"))
        Assert.Contains("Log Off " & UserName, Fetch("Home.aspx?username=" & UserName, "password=secret"))
    End Sub

    <Fact>
    Public Sub LoginWithAWrongPasswordIsRefused()
        Dim Page As String = LogIn(UserName, "wrong")
        Assert.Contains("Incorrect username or password.", Page)
    End Sub

    ' OK after a wrong password goes back in the browser's history, to the login form as the
    ' browser left it; Login and Register, which grey themselves on their click against a second
    ' submit, are usable again when the form is shown once more.
    <Fact>
    Public Sub LoginFormTakesANewTryAfterOk()
        Assert.Contains("onclick=""window.history.back();""", LogIn(UserName, "wrong"))
        Dim Page As String = Fetch("Home.aspx")
        For Each Button As String In {"btnLogin", "btnRegister"}
            Dim Click As String = Regex.Match(Page, "name=""[^""]*" & Button & """[^>]* onclick=""([^""]*)""").Groups(1).Value
            Assert.StartsWith("this.disabled = true; window.onpageshow = () => this.disabled = false;", Click)
        Next
    End Sub

    ' A request submitted on the form is stored for the user who logged in, and opens with its values.
    <Fact>
    Public Sub SubmittedWorkOrderOpensWithItsValues()
        Dim Summary As String = "Printer jams " & Guid.NewGuid.ToString("N")
        LogIn(UserName, "secret")
        Dim Page As String = PostBack("Home.aspx?CurrentPage=0", Fetch("Home.aspx?CurrentPage=0"), "Work_Order_Summary\$ctl00", Summary, "btnSave", "Submit")
        Assert.Contains("Submission performed successfully.", Page)
        Dim Stored As WorkOrder = ObjectManagement.Objects_RetrieveObject(New Fields.Field("Work_Order_Summary", Summary), TheObjectType.WorkOrder).ReturnObject
        Assert.Equal(UserName, Stored.WoRequester)
        Page = Fetch("Home.aspx?CurrentPage=0&WOID=" & Stored.Identifier)
        Assert.Contains("value=""" & Summary & """", Page)
    End Sub

    ' A file added on the request form is stored with the work order, and its form sends it back.
    <Fact>
    Public Sub AttachmentAddedToAWorkOrderDownloadsFromIt()
        Dim Summary As String = "Scanner log " & Guid.NewGuid.ToString("N")
        Dim Content As String = "Paper feed error " & Guid.NewGuid.ToString("N")
        LogIn(UserName, "secret")
        Dim Page As String = Fetch("Home.aspx?CurrentPage=0")
        Assert.Contains("opener.document.forms[0].submit();self.close();", Upload("AddAttachment.aspx", Fetch("AddAttachment.aspx"), "txtFile", "scanner.log", Content, "btnUpload", "Upload"))
        Page = PostBack("Home.aspx?CurrentPage=0", Page)
        Assert.Contains(">scanner</option>", Page)
        Page = PostBack("Home.aspx?CurrentPage=0", Page, "Work_Order_Summary\$ctl00", Summary, "btnSave", "Submit")
        Assert.Contains("Submission performed successfully.", Page)
        Dim Stored As WorkOrder = ObjectManagement.Objects_RetrieveObject(New Fields.Field("Work_Order_Summary", Summary), TheObjectType.WorkOrder).ReturnObject
        Dim Url As String = "Home.aspx?CurrentPage=0&WOID=" & Stored.Identifier
        Assert.Equal(Content, PostBack(Url, Fetch(Url), "lstAttachments", "scanner", "btnView", "View"))
    End Sub

    ' A work order opened on the form is saved with the changed value.
    <Fact>
    Public Sub EditedWorkOrderIsSaved()
        Dim Item As New WorkOrder With {.WoSummary = "Mouse lost " & Guid.NewGuid.ToString("N"), .WoRequester = UserName, .Path = "\Work Orders\Incoming Work Orders"}
        Assert.Equal(TheRequestResponse.True, WorkOrderManagement.WorkOrder_Create(Item).Response)
        LogIn(UserName, "secret")
        Dim Url As String = "Home.aspx?CurrentPage=0&WOID=" & Item.Identifier
        Dim Page As String = Fetch(Url)
        ' A new request's form opened meanwhile, as in a second browser tab, leaves this one editing.
        Fetch("Home.aspx?CurrentPage=0")
        Page = PostBack(Url, Page, "Work_Order_Summary\$ctl00", "Mouse found", "btnSave", "Save Changes")
        Assert.Contains("Submission performed successfully.", Page)
        Assert.Equal("Mouse found", CType(WorkOrderManagement.WorkOrder_Retrieve(Item.Identifier).ReturnObject, WorkOrder).WoSummary)
    End Sub

    ' The work orders page lists the requests of the folder chosen, each linking to its form.
    <Fact>
    Public Sub WorkOrdersListTheChosenFolder()
        Dim Listed As New WorkOrder With {.WoSummary = "Monitor flickers " & Guid.NewGuid.ToString("N"), .WoRequester = UserName, .Path = "\Work Orders\Incoming Work Orders"}
        Assert.Equal(TheRequestResponse.True, WorkOrderManagement.WorkOrder_Create(Listed).Response)
        LogIn(UserName, "secret")
        Dim Page As String = PostBack("Home.aspx?CurrentPage=9", Fetch("Home.aspx?CurrentPage=9"), "lstFolders", Listed.Path)
        Assert.Contains("WOID=" & Listed.Identifier & """>" & Listed.WoSummary & "</a>", Page)
    End Sub

    ' Account settings show the fields of the "Create New Account" form with the user's values, and
    ' save a changed address for the user who logged in.
    <Fact>
    Public Sub AccountSettingsSaveTheChangedAddress()
        Dim Name As String = NewCustomer("account")
        LogIn(Name, "secret")
        Dim Page As String = Fetch("Home.aspx?CurrentPage=2")
        Assert.Contains("value=""" & Name & "@example.test""", Page)
        Page = PostBack("Home.aspx?CurrentPage=2", Page, "User_Name\$ctl00", Name, "User_Password\$ctl00", "secret", "User_Email\$ctl00", Name & "@example.invalid", "btnSave", "Save")
        Assert.Contains("Item(s) were successfully saved.", Page)
        Assert.Equal(Name & "@example.invalid", CType(UserManagement.User_Retrieve(Name).ReturnObject, User).User_Email)
    End Sub

    ' A customer's request keeps the priority chosen on the submit form, and the one changed to on
    ' the edit form, which the form then shows.
    <Fact>
    Public Sub ChosenPriorityIsSavedAndShownAgain()
        Dim Summary As String = "Fan noise " & Guid.NewGuid.ToString("N")
        LogIn(NewCustomer("priority"), "secret")
        Dim Page As String = PostBack("Home.aspx?CurrentPage=0", Fetch("Home.aspx?CurrentPage=0"), "Work_Order_Summary\$ctl00", Summary, "Work_Order_Priority\$ctl00", "High", "btnSave", "Submit")
        Assert.Contains("Submission performed successfully.", Page)
        Dim Stored As WorkOrder = ObjectManagement.Objects_RetrieveObject(New Fields.Field("Work_Order_Summary", Summary), TheObjectType.WorkOrder).ReturnObject
        Assert.Equal(TheWorkOrderPriority.High, Stored.WoPriority)
        Dim Url As String = "Home.aspx?CurrentPage=0&WOID=" & Stored.Identifier
        Page = PostBack(Url, Fetch(Url), "Work_Order_Priority\$ctl00", "Low", "btnSave", "Save Changes")
        Assert.Contains("Submission performed successfully.", Page)
        Assert.Equal(TheWorkOrderPriority.Low, CType(WorkOrderManagement.WorkOrder_Retrieve(Stored.Identifier).ReturnObject, WorkOrder).WoPriority)
        Assert.Contains("<option selected=""selected"" value=""Low"">", Fetch(Url))
    End Sub

    ' A customer's request saved from its form as a browser posts it, twice unchanged, keeps its
    ' description, words in angle brackets and character references included, in the database and
    ' on the page; a typed change is saved as typed.
    <Fact>
    Public Sub DescriptionIsSavedAsTheBrowserPostsIt()
        Dim Item As New WorkOrder With {.WoSummary = "VPN " & Guid.NewGuid.ToString("N"), .WoProblemDescription = "Shows <No signal> at boot{NewLine}R&D: try port <HDMI2> &amp; &lt;", .WoRequester = NewCustomer("description"), .Path = "\Work Orders\Incoming Work Orders"}
        Assert.Equal(TheRequestResponse.True, WorkOrderManagement.WorkOrder_Create(Item).Response)
        LogIn(Item.WoRequester, "secret")
        Dim Url As String = "Home.aspx?CurrentPage=0&WOID=" & Item.Identifier
        For Each Typed As String In {Nothing, Nothing, "Drops after <5 min & reconnects."}
            Dim Page As String = Fetch(Url)
            Dim Description As String = If(Typed, TextArea(Page, "Work_Order_Description"))
            Page = PostBack(Url, Page, "Work_Order_Description\$ctl00", Description, "btnSave", "Save Changes")
            Assert.Contains("Submission performed successfully.", Page)
            Assert.Equal(If(Typed, Item.WoProblemDescription), CType(WorkOrderManagement.WorkOrder_Retrieve(Item.Identifier).ReturnObject, WorkOrder).WoProblemDescription)
            Assert.Equal(Description, TextArea(Fetch(Url), "Work_Order_Description"))
        Next
    End Sub

    ' A new request's Description opens empty, as the editor shows it with its HTML mode off, and
    ' is stored as the user typed it there.
    <Fact>
    Public Sub NewRequestsDescriptionOpensEmptyAndIsStoredAsTyped()
        Dim Summary As String = "Paper jam " & Guid.NewGuid.ToString("N")
        LogIn(NewCustomer("newdescription"), "secret")
        Dim Page As String = Fetch("Home.aspx?CurrentPage=0")
        Assert.Equal("", TextArea(Page, "Work_Order_Description"))
        Page = PostBack("Home.aspx?CurrentPage=0", Page, "Work_Order_Summary\$ctl00", Summary, "Work_Order_Description\$ctl00", "Tray 2 jams.", "btnSave", "Submit")
        Assert.Contains("Submission performed successfully.", Page)
        Assert.Equal("Tray 2 jams.", CType(ObjectManagement.Objects_RetrieveObject(New Fields.Field("Work_Order_Summary", Summary), TheObjectType.WorkOrder).ReturnObject, WorkOrder).WoProblemDescription)
    End Sub

    ' The text a browser posts for the page's text area of the field: its content, less the one
    ' line break a browser drops after the tag.
    Private Shared Function TextArea(ByVal Page As String, ByVal Field As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(Page, "<textarea [^>]*name=""[^""]*" & Field & "[^>]*>\r?\n?([^<]*)</textarea>").Groups(1).Value)
    End Function

    ' Request History lists the requests of the user who logged in, each linking to its form, and
    ' not another user's.
    <Fact>
    Public Sub RequestHistoryListsOnlyTheUsersOwnRequests()
        Dim Name As String = NewCustomer("history")
        Dim Own As New WorkOrder With {.WoSummary = "Phone dead " & Guid.NewGuid.ToString("N"), .WoRequester = Name, .Path = "\Work Orders\Incoming Work Orders"}
        Dim Other As New WorkOrder With {.WoSummary = "Phone dead " & Guid.NewGuid.ToString("N"), .WoRequester = NewCustomer("other"), .Path = "\Work Orders\Incoming Work Orders"}
        Assert.Equal(TheRequestResponse.True, WorkOrderManagement.WorkOrder_Create(Own).Response)
        Assert.Equal(TheRequestResponse.True, WorkOrderManagement.WorkOrder_Create(Other).Response)
        LogIn(Name, "secret")
        Dim Page As String = Fetch("Home.aspx?CurrentPage=1")
        Assert.Contains("WOID=" & Own.Identifier & """>" & Own.WoSummary & "</a>", Page)
        Assert.DoesNotContain(Other.WoSummary, Page)
    End Sub

    ' A customer with the password "secret" and an address of his own; returns his name.
    Private Shared Function NewCustomer(ByVal Prefix As String) As String
        NewCustomer = Prefix & Guid.NewGuid.ToString("N").Substring(0, 12)
        Assert.Equal(TheRequestResponse.True, UserManagement.User_Create(New User With {.User_Name = NewCustomer, .User_Password = "secret", .User_Email = NewCustomer & "@example.test", .User_Type = TheUserType.Customer, .Path = "\Users"}).Response)
    End Function

    ' A report query handed to the server prints the work order it names (with the fields of the
    ' report policy, which the template gives none).
    <Fact>
    Public Sub ReportQueryPrintsTheWorkOrder()
        Dim Item As New WorkOrder With {.WoSummary = "Keyboard sticks " & Guid.NewGuid.ToString("N"), .WoRequester = UserName, .Path = "\Work Orders\Incoming Work Orders"}
        Assert.Equal(TheRequestResponse.True, WorkOrderManagement.WorkOrder_Create(Item).Response)
        Dim Query As New ReportQuery With {.ReportQuery_Type = TheCurrentReportType.WorkOrderItem, .ReportQuery_Username = UserName, .ReportQuery_Password = "secret", .ReportQuery_Data = Item.Identifier}
        Dim Service As New Services.Server.ServerComponentService With {.Url = "http://127.0.0.1:1988/DranoTro.soap"}
        Dim Page As String = Fetch("ReportQuery.aspx?GUID=" & Service.ReportQuery_Create(dtFunctions.GetSerializedClass(Query, Query.GetType)))
        Assert.Contains("Work Order #" & Item.Identifier, Page)
    End Sub

    ' A report query of a listing lists what its search finds.
    <Fact>
    Public Sub ReportQueryListsWhatItsSearchFinds()
        Dim Query As New ReportQuery With {.ReportQuery_Type = TheCurrentReportType.UserReport, .ReportQuery_Username = UserName, .ReportQuery_Password = "secret"}
        Query.ReportQuery_Search.Search_Folder = "\Users"
        Query.ReportQuery_Search.Search_Criteria = UserName
        Dim Service As New Services.Server.ServerComponentService With {.Url = "http://127.0.0.1:1988/DranoTro.soap"}
        Dim Page As String = Fetch("ReportQuery.aspx?GUID=" & Service.ReportQuery_Create(dtFunctions.GetSerializedClass(Query, Query.GetType)))
        Assert.Contains(UserName, Page)
    End Sub

    ' A knowledge base article opens for a visitor, with its description and its questions.
    <Fact>
    Public Sub KnowledgeBaseArticleOpensForAVisitor()
        Dim Article As New KnowledgeBaseArticle With {.Article_Title = "Resetting the printer " & Guid.NewGuid.ToString("N"), .Article_Description = "Hold the reset button.", .Path = "\Knowledge Base"}
        Article.Article_FAQs.Add(New KnowledgeBaseFaq With {.FAQ_Question = "Are queued jobs lost?", .FAQ_Answer = "No."})
        Assert.Equal(TheRequestResponse.True, KnowledgeBaseManagement.Article_Create(Article).Response)
        Dim Page As String = Fetch("Home.aspx?CurrentPage=7&KBID=" & Article.Identifier)
        Assert.Contains(Article.Article_Title, Page)
        Assert.Contains("Hold the reset button.", Page)
        Assert.Contains("Are queued jobs lost?", Page)
    End Sub

    ' A question of an article shows its answer once it is clicked.
    <Fact>
    Public Sub FaqQuestionShowsItsAnswerWhenClicked()
        Dim Answer As String = "Only the job being printed " & Guid.NewGuid.ToString("N")
        Dim Article As New KnowledgeBaseArticle With {.Article_Title = "Cancelling a print " & Guid.NewGuid.ToString("N"), .Article_Description = "Press cancel twice.", .Path = "\Knowledge Base"}
        Article.Article_FAQs.Add(New KnowledgeBaseFaq With {.FAQ_Question = "Is the queue cleared?", .FAQ_Answer = Answer})
        Assert.Equal(TheRequestResponse.True, KnowledgeBaseManagement.Article_Create(Article).Response)
        Dim Url As String = "Home.aspx?CurrentPage=7&KBID=" & Article.Identifier
        Dim Page As String = Fetch(Url)
        Assert.DoesNotContain(Answer, Page)
        Page = PostBack(Url, Page, "__EVENTTARGET", Regex.Match(Page, "__doPostBack\(&#39;([^&]*clsLink)&#39;").Groups(1).Value)
        Assert.Contains(Answer, Page)
    End Sub

    ' A knowledge base search finds the article by its title and links to it.
    <Fact>
    Public Sub KnowledgeBaseSearchFindsTheArticle()
        Dim Article As New KnowledgeBaseArticle With {.Article_Title = "Toner smudges " & Guid.NewGuid.ToString("N"), .Article_Description = "Replace the drum.", .Path = "\Knowledge Base"}
        Assert.Equal(TheRequestResponse.True, KnowledgeBaseManagement.Article_Create(Article).Response)
        LogIn(UserName, "secret")
        Dim Page As String = PostBack("Home.aspx?CurrentPage=5", Fetch("Home.aspx?CurrentPage=5"), "lstSearchType", "Knowledge Base", "txtCriteria", Article.Article_Title, "btnSeachItems", "Search")
        Assert.Contains("KBID=" & Article.Identifier & """>" & Article.Article_Title & "</a>", Page)
    End Sub

    ' The item lookup of a form's requester field finds the user by name.
    <Fact>
    Public Sub ItemLookupFindsTheRequester()
        LogIn(UserName, "secret")
        Dim Url As String = "ItemLookup.aspx?Lookup=" & CInt(TheCurrentReportType.SearchRequester) & "&FieldName=work_order_requester"
        Dim Page As String = PostBack(Url, Fetch(Url), "txtCriteria", UserName, "btnSeachItems", "Search")
        Assert.Contains("item_value=""" & UserName & """", Page)
    End Sub

    ' A bulletin addressed to no one in particular is shown to a user who logs in.
    <Fact>
    Public Sub BulletinsShowABulletinForEveryone()
        Dim Posted As New Bulletin With {.Bulletin_Summary = "Network down " & Guid.NewGuid.ToString("N"), .Bulletin_Description = "Back at noon.", .Path = "\Bulletins", .Bulletin_ExpirationDate = Now.AddDays(7)}
        Assert.Equal(TheRequestResponse.True, BulletinManagement.Bulletin_Create(Posted).Response)
        LogIn(UserName, "secret")
        Dim Page As String = Fetch("Home.aspx?CurrentPage=6")
        Assert.Contains(Posted.Bulletin_Summary, Page)
        Assert.Contains("Back at noon.", Page)
    End Sub
End Class
