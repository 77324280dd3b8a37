' Client-side SOAP proxy methods that send folder and object requests to a remote server and hand
' back the reply values. Each remote operation is offered in up to four forms: a blocking call, a
' Begin/End pair that follows the IAsyncResult pattern, Async overloads that start the call and
' report through an event, and a private handler that turns the base class's completion argument
' into that event. The blocking and Begin/End forms return the first out value of the reply, cast
' to the declared type. The Async forms share per-operation state: a completion delegate field
' that is filled in lazily on first use, and the event whose subscribers receive the result. Every
' form passes its arguments to the base class as a positional object array keyed by the
' operation's name string.
Namespace DranoTro.Components.Services.Server
Partial Public Class ServerComponentService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Starts the call without blocking. The value comes back only through the
    ''' Folders_RetrieveSpecialFolderItemsCompleted event, which the handler below raises.
    ''' </summary>
    Public Overloads Sub Folders_RetrieveSpecialFolderItemsAsync(ByVal UserName As String, ByVal Password As String, ByVal FolderType As TheFolderType, ByVal FieldNames() As String, ByVal userState As Object)
        ' The completion delegate is created once, on the first asynchronous call, and stored in
        ' the field. Later calls reuse that same delegate rather than building a new one each
        ' time.
        If (Me.Folders_RetrieveSpecialFolderItemsOperationCompleted Is Nothing) Then
            Me.Folders_RetrieveSpecialFolderItemsOperationCompleted = AddressOf Me.OnFolders_RetrieveSpecialFolderItemsOperationCompleted
        End If
        ' The base class maps the array to the parameters of the SOAP-attributed method of this
        ' name by position, so the order user name, password, folder type, field names must stay
        ' in step with it. userState comes back untouched in the event arguments, which lets a
        ' caller match overlapping requests to their results.
        Me.InvokeAsync("Folders_RetrieveSpecialFolderItems", New Object() {UserName, Password, FolderType, FieldNames}, Me.Folders_RetrieveSpecialFolderItemsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Called by the base class when the asynchronous call ends. arg is the
    ''' InvokeCompletedEventArgs that the base class built for that call.
    ''' </summary>
    Private Sub OnFolders_RetrieveSpecialFolderItemsOperationCompleted(ByVal arg As Object)
        ' Reading the event's backing field skips the work when no handler is subscribed. In that
        ' case the result and any error are dropped without notice.
        If (Not (Me.Folders_RetrieveSpecialFolderItemsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are copied into the typed event arguments. A
            ' handler should check Error and Cancelled before it reads the result, because a
            ' failed or cancelled call carries no usable value.
            RaiseEvent Folders_RetrieveSpecialFolderItemsCompleted(Me, New Folders_RetrieveSpecialFolderItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Binds the method in RPC style. The action URI and the request and response namespaces must
    ''' match the server's exactly, or the message will not be recognised. The reply value is read
    ''' from the element named return.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
        "ent/DranoTro Server#Folder_DashboardRecentItems", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server")>  _
    Public Function Folder_DashboardRecentItems(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String, ByVal FieldNames() As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
        ' Invoke blocks until the reply arrives and returns the out values, with the return value
        ' at index 0. A SOAP fault or a transport failure surfaces here as an exception.
        Dim results() As Object = Me.Invoke("Folder_DashboardRecentItems", New Object() {Username, Password, SearchXML, FieldNames})
        ' If the reply holds no value, CType turns Nothing into 0. An empty reply and a real count
        ' of zero therefore look the same to the caller.
        Return CType(results(0),Integer)
    End Function
    
    ''' <summary>
    ''' Starts the Begin/End form. The callback and asyncState go straight to the base class, and
    ''' the returned IAsyncResult must be passed to EndFolder_DashboardRecentItems to get the
    ''' number.
    ''' </summary>
    Public Function BeginFolder_DashboardRecentItems(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String, ByVal FieldNames() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Folder_DashboardRecentItems", New Object() {Username, Password, SearchXML, FieldNames}, callback, asyncState)
    End Function
    
    Public Function EndFolder_DashboardRecentItems(ByVal asyncResult As System.IAsyncResult) As Integer
        ' EndInvoke waits if the call has not finished yet, then rethrows any error raised while
        ' it ran. It must be given the IAsyncResult from the matching Begin call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Integer)
    End Function
    
    ''' <summary>
    ''' Shorthand that passes Nothing as the state object.
    ''' </summary>
    Public Overloads Sub Folder_DashboardRecentItemsAsync(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String, ByVal FieldNames() As String)
        Me.Folder_DashboardRecentItemsAsync(Username, Password, SearchXML, FieldNames, Nothing)
    End Sub
    
    Public Overloads Sub Folder_DashboardRecentItemsAsync(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String, ByVal FieldNames() As String, ByVal userState As Object)
        ' The delegate is created lazily and cached, so every Folder_DashboardRecentItemsAsync
        ' call reports through the same handler.
        If (Me.Folder_DashboardRecentItemsOperationCompleted Is Nothing) Then
            Me.Folder_DashboardRecentItemsOperationCompleted = AddressOf Me.OnFolder_DashboardRecentItemsOperationCompleted
        End If
        ' The operation name and argument order match the attributed Folder_DashboardRecentItems
        ' above. If the signature there changes, this array, the Begin form and this call must all
        ' change with it.
        Me.InvokeAsync("Folder_DashboardRecentItems", New Object() {Username, Password, SearchXML, FieldNames}, Me.Folder_DashboardRecentItemsOperationCompleted, userState)
    End Sub
    
    Private Sub OnFolder_DashboardRecentItemsOperationCompleted(ByVal arg As Object)
        ' When no one has subscribed to Folder_DashboardRecentItemsCompleted, the finished call is
        ' ignored, including any failure.
        If (Not (Me.Folder_DashboardRecentItemsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed arguments wrap the raw Results array. The integer sits at index 0, as it
            ' does in the blocking form.
            RaiseEvent Folder_DashboardRecentItemsCompleted(Me, New Folder_DashboardRecentItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Search call in the same RPC style. It sends SearchXML as a plain string, so the server
    ''' parses it and the proxy does no checking.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
        "ent/DranoTro Server#Folders_Search", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server")>  _
    Public Function Folders_Search(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String, ByVal FieldNames() As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
        ' Sends the same four positional values as the dashboard call, but under the
        ' Folders_Search operation name.
        Dim results() As Object = Me.Invoke("Folders_Search", New Object() {Username, Password, SearchXML, FieldNames})
        ' The cast to Object changes nothing. The caller gets whatever type the deserializer
        ' produced for the reply and must test it before use.
        Return CType(results(0),Object)
    End Function
    
    ''' <summary>
    ''' The IAsyncResult returned here is the only handle for collecting the search result through
    ''' EndFolders_Search.
    ''' </summary>
    Public Function BeginFolders_Search(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String, ByVal FieldNames() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Folders_Search", New Object() {Username, Password, SearchXML, FieldNames}, callback, asyncState)
    End Function
    
    Public Function EndFolders_Search(ByVal asyncResult As System.IAsyncResult) As Object
        ' Any exception from the finished request is rethrown here, not in BeginFolders_Search.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Object)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub Folders_SearchAsync(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String, ByVal FieldNames() As String)
        Me.Folders_SearchAsync(Username, Password, SearchXML, FieldNames, Nothing)
    End Sub
    
    Public Overloads Sub Folders_SearchAsync(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String, ByVal FieldNames() As String, ByVal userState As Object)
        ' The handler delegate is created the first time and then reused for every later search
        ' started this way.
        If (Me.Folders_SearchOperationCompleted Is Nothing) Then
            Me.Folders_SearchOperationCompleted = AddressOf Me.OnFolders_SearchOperationCompleted
        End If
        ' The base class keys each pending call by userState, so searches that overlap need
        ' distinct userState objects.
        Me.InvokeAsync("Folders_Search", New Object() {Username, Password, SearchXML, FieldNames}, Me.Folders_SearchOperationCompleted, userState)
    End Sub
    
    Private Sub OnFolders_SearchOperationCompleted(ByVal arg As Object)
        ' The result reaches the caller only if a handler is attached to Folders_SearchCompleted.
        If (Not (Me.Folders_SearchCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The event arguments carry the untyped search result together with the error and
            ' cancellation flags.
            RaiseEvent Folders_SearchCompleted(Me, New Folders_SearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Tree-view request. It sends credentials and a Boolean flag, and the reply is an object
    ''' array.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
        "ent/DranoTro Server#Folders_GetFolderTreeView", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server")>  _
    Public Function Folders_GetFolderTreeView(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' SpecialFolders is sent as the third positional value, after the user name and password.
        Dim results() As Object = Me.Invoke("Folders_GetFolderTreeView", New Object() {UserName, Password, SpecialFolders})
        ' CType to Object() lets Nothing through unchanged, but throws InvalidCastException if the
        ' reply is not an object array. Callers should test for Nothing before indexing.
        Return CType(results(0),Object())
    End Function
    
    ''' <summary>
    ''' Begin form of the tree-view call. The result is read with EndFolders_GetFolderTreeView.
    ''' </summary>
    Public Function BeginFolders_GetFolderTreeView(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Folders_GetFolderTreeView", New Object() {UserName, Password, SpecialFolders}, callback, asyncState)
    End Function
    
    Public Function EndFolders_GetFolderTreeView(ByVal asyncResult As System.IAsyncResult) As Object()
        ' Waits for the tree-view reply if it is still pending, and rethrows any failure from the
        ' call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Object())
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub Folders_GetFolderTreeViewAsync(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean)
        Me.Folders_GetFolderTreeViewAsync(UserName, Password, SpecialFolders, Nothing)
    End Sub
    
    Public Overloads Sub Folders_GetFolderTreeViewAsync(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean, ByVal userState As Object)
        ' Built once on first use, the delegate routes every tree-view completion to
        ' OnFolders_GetFolderTreeViewOperationCompleted.
        If (Me.Folders_GetFolderTreeViewOperationCompleted Is Nothing) Then
            Me.Folders_GetFolderTreeViewOperationCompleted = AddressOf Me.OnFolders_GetFolderTreeViewOperationCompleted
        End If
        ' Argument order must match Folders_GetFolderTreeView, because the base class pairs the
        ' values with that method's parameters by position.
        Me.InvokeAsync("Folders_GetFolderTreeView", New Object() {UserName, Password, SpecialFolders}, Me.Folders_GetFolderTreeViewOperationCompleted, userState)
    End Sub
    
    Private Sub OnFolders_GetFolderTreeViewOperationCompleted(ByVal arg As Object)
        ' If no handler is attached to the event, the tree-view result is discarded.
        If (Not (Me.Folders_GetFolderTreeViewCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The object array returned by the server stays inside Results. The typed event
            ' arguments expose it to subscribers.
            RaiseEvent Folders_GetFolderTreeViewCompleted(Me, New Folders_GetFolderTreeViewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Existence check. Unlike most calls here, it sends only the path, with no user name or
    ''' password in the argument array.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
        "ent/DranoTro Server#Folders_Exists", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server")>  _
    Public Function Folders_Exists(ByVal Path As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
        ' The array holds the single Path value.
        Dim results() As Object = Me.Invoke("Folders_Exists", New Object() {Path})
        ' A reply without a value becomes False through CType. To the caller, that is the same as
        ' a folder that does not exist.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Begin form of the existence check. The Boolean is read back with EndFolders_Exists.
    ''' </summary>
    Public Function BeginFolders_Exists(ByVal Path As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Folders_Exists", New Object() {Path}, callback, asyncState)
    End Function
    
    Public Function EndFolders_Exists(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' Rethrows any error from the check before the Boolean is unboxed.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub Folders_ExistsAsync(ByVal Path As String)
        Me.Folders_ExistsAsync(Path, Nothing)
    End Sub
    
    Public Overloads Sub Folders_ExistsAsync(ByVal Path As String, ByVal userState As Object)
        ' The delegate is created lazily and then shared by all existence checks started through
        ' Folders_ExistsAsync.
        If (Me.Folders_ExistsOperationCompleted Is Nothing) Then
            Me.Folders_ExistsOperationCompleted = AddressOf Me.OnFolders_ExistsOperationCompleted
        End If
        ' The base class tracks the pending call by userState and returns it in the completion
        ' arguments.
        Me.InvokeAsync("Folders_Exists", New Object() {Path}, Me.Folders_ExistsOperationCompleted, userState)
    End Sub
    
    Private Sub OnFolders_ExistsOperationCompleted(ByVal arg As Object)
        ' When no subscriber exists, the Boolean answer is lost.
        If (Not (Me.Folders_ExistsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Subscribers receive the raw result together with any error. A failed check carries
            ' no usable Boolean.
            RaiseEvent Folders_ExistsCompleted(Me, New Folders_ExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Returns the folder's security properties as one string. The caller must parse that string,
    ''' since the proxy does not interpret it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
        "ent/DranoTro Server#Folders_RetrieveFolderSecurityProperties", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server")>  _
    Public Function Folders_RetrieveFolderSecurityProperties(ByVal UserName As String, ByVal Password As String, ByVal Path As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
        ' Credentials come first and the path third, matching the declared parameter order.
        Dim results() As Object = Me.Invoke("Folders_RetrieveFolderSecurityProperties", New Object() {UserName, Password, Path})
        ' CType to String keeps a missing value as Nothing. Callers should handle Nothing as well
        ' as an empty string.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form. The string is read back with EndFolders_RetrieveFolderSecurityProperties.
    ''' </summary>
    Public Function BeginFolders_RetrieveFolderSecurityProperties(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Folders_RetrieveFolderSecurityProperties", New Object() {UserName, Password, Path}, callback, asyncState)
    End Function
    
    Public Function EndFolders_RetrieveFolderSecurityProperties(ByVal asyncResult As System.IAsyncResult) As String
        ' Blocks until the reply is ready and rethrows any error from the request.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub Folders_RetrieveFolderSecurityPropertiesAsync(ByVal UserName As String, ByVal Password As String, ByVal Path As String)
        Me.Folders_RetrieveFolderSecurityPropertiesAsync(UserName, Password, Path, Nothing)
    End Sub
    
    Public Overloads Sub Folders_RetrieveFolderSecurityPropertiesAsync(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal userState As Object)
        ' The completion delegate is cached after the first call.
        If (Me.Folders_RetrieveFolderSecurityPropertiesOperationCompleted Is Nothing) Then
            Me.Folders_RetrieveFolderSecurityPropertiesOperationCompleted = AddressOf Me.OnFolders_RetrieveFolderSecurityPropertiesOperationCompleted
        End If
        ' The name string is the link to the attributed method above. A mismatch leaves the base
        ' class unable to find the binding for the call.
        Me.InvokeAsync("Folders_RetrieveFolderSecurityProperties", New Object() {UserName, Password, Path}, Me.Folders_RetrieveFolderSecurityPropertiesOperationCompleted, userState)
    End Sub
    
    Private Sub OnFolders_RetrieveFolderSecurityPropertiesOperationCompleted(ByVal arg As Object)
        ' Skips raising the event when no handler is attached.
        If (Not (Me.Folders_RetrieveFolderSecurityPropertiesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The string result stays in the Results array, inside the event arguments.
            RaiseEvent Folders_RetrieveFolderSecurityPropertiesCompleted(Me, New Folders_RetrieveFolderSecurityPropertiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Property lookup by path alone. Like Folders_Exists, it sends no credentials.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
        "ent/DranoTro Server#Folders_Properties", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server")>  _
    Public Function Folders_Properties(ByVal Path As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
        ' Single-element argument array holding the path.
        Dim results() As Object = Me.Invoke("Folders_Properties", New Object() {Path})
        ' A missing value stays Nothing after the cast to String.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of the property lookup.
    ''' </summary>
    Public Function BeginFolders_Properties(ByVal Path As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Folders_Properties", New Object() {Path}, callback, asyncState)
    End Function
    
    Public Function EndFolders_Properties(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any failure from the lookup, then returns the string at index 0.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub Folders_PropertiesAsync(ByVal Path As String)
        Me.Folders_PropertiesAsync(Path, Nothing)
    End Sub
    
    Public Overloads Sub Folders_PropertiesAsync(ByVal Path As String, ByVal userState As Object)
        ' Delegate created on first use, then reused by every later lookup.
        If (Me.Folders_PropertiesOperationCompleted Is Nothing) Then
            Me.Folders_PropertiesOperationCompleted = AddressOf Me.OnFolders_PropertiesOperationCompleted
        End If
        ' Pending lookups that overlap need different userState objects so the base class can tell
        ' them apart.
        Me.InvokeAsync("Folders_Properties", New Object() {Path}, Me.Folders_PropertiesOperationCompleted, userState)
    End Sub
    
    Private Sub OnFolders_PropertiesOperationCompleted(ByVal arg As Object)
        ' No subscriber means the result is discarded.
        If (Not (Me.Folders_PropertiesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the reply for Folders_PropertiesCompleted subscribers.
            RaiseEvent Folders_PropertiesCompleted(Me, New Folders_PropertiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Delete request. FieldToFindBy is sent as an object array, so each element must be a type the
    ''' SOAP serializer can encode.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
        "ent/DranoTro Server#Objects_Delete", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server")>  _
    Public Function Objects_Delete(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' ObjectType is sent as the fourth value, after the lookup array.
        Dim results() As Object = Me.Invoke("Objects_Delete", New Object() {Username, Password, FieldToFindBy, ObjectType})
        ' The reply comes back as an object array. A reply that is not one raises
        ' InvalidCastException here.
        Return CType(results(0),Object())
    End Function
    
    ''' <summary>
    ''' Begin form of the delete. EndObjects_Delete collects the result.
    ''' </summary>
    Public Function BeginObjects_Delete(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Objects_Delete", New Object() {Username, Password, FieldToFindBy, ObjectType}, callback, asyncState)
    End Function
    
    Public Function EndObjects_Delete(ByVal asyncResult As System.IAsyncResult) As Object()
        ' Rethrows any server fault before the result is cast.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Object())
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub Objects_DeleteAsync(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType)
        Me.Objects_DeleteAsync(Username, Password, FieldToFindBy, ObjectType, Nothing)
    End Sub
    
    Public Overloads Sub Objects_DeleteAsync(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal userState As Object)
        ' The delegate is cached after the first asynchronous delete.
        If (Me.Objects_DeleteOperationCompleted Is Nothing) Then
            Me.Objects_DeleteOperationCompleted = AddressOf Me.OnObjects_DeleteOperationCompleted
        End If
        ' Same positional layout as the blocking Objects_Delete. A change to one must be copied to
        ' the other.
        Me.InvokeAsync("Objects_Delete", New Object() {Username, Password, FieldToFindBy, ObjectType}, Me.Objects_DeleteOperationCompleted, userState)
    End Sub
    
    Private Sub OnObjects_DeleteOperationCompleted(ByVal arg As Object)
        ' If nothing listens on Objects_DeleteCompleted, the delete still runs on the server, but
        ' its outcome is never reported.
        If (Not (Me.Objects_DeleteCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Subscribers get the result array together with the error and cancellation state.
            RaiseEvent Objects_DeleteCompleted(Me, New Objects_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Copy request. It has the same shape as delete, plus DestinationPath as a fifth argument.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
        "ent/DranoTro Server#Objects_Copy", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server")>  _
    Public Function Objects_Copy(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' DestinationPath is sent last. Its position must match the attributed parameter list.
        Dim results() As Object = Me.Invoke("Objects_Copy", New Object() {Username, Password, FieldToFindBy, ObjectType, DestinationPath})
        ' The result is cast to an object array, and a reply of any other type throws.
        Return CType(results(0),Object())
    End Function
    
    ''' <summary>
    ''' Begin form of the copy. The result is collected with EndObjects_Copy.
    ''' </summary>
    Public Function BeginObjects_Copy(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Objects_Copy", New Object() {Username, Password, FieldToFindBy, ObjectType, DestinationPath}, callback, asyncState)
    End Function
    
    Public Function EndObjects_Copy(ByVal asyncResult As System.IAsyncResult) As Object()
        ' Rethrows any failure raised while the copy ran.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Object())
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub Objects_CopyAsync(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String)
        Me.Objects_CopyAsync(Username, Password, FieldToFindBy, ObjectType, DestinationPath, Nothing)
    End Sub
    
    Public Overloads Sub Objects_CopyAsync(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String, ByVal userState As Object)
        ' The completion delegate is created lazily and kept for later copies.
        If (Me.Objects_CopyOperationCompleted Is Nothing) Then
            Me.Objects_CopyOperationCompleted = AddressOf Me.OnObjects_CopyOperationCompleted
        End If
        ' The base class tracks each outstanding copy by its userState.
        Me.InvokeAsync("Objects_Copy", New Object() {Username, Password, FieldToFindBy, ObjectType, DestinationPath}, Me.Objects_CopyOperationCompleted, userState)
    End Sub
    
    Private Sub OnObjects_CopyOperationCompleted(ByVal arg As Object)
        ' A missing subscriber means the copy result and any error go unseen.
        If (Not (Me.Objects_CopyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Packs the copy reply into the typed event arguments.
            RaiseEvent Objects_CopyCompleted(Me, New Objects_CopyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Move request, shaped the same as Objects_Copy. The two are separate methods, so a change to
    ''' one does not carry over to the other.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
        "ent/DranoTro Server#Objects_Move", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompon"& _ 
            "ent/DranoTro Server")>  _
    Public Function Objects_Move(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' The five values are in the same positional order as the copy call, sent under the
        ' Objects_Move name.
        Dim results() As Object = Me.Invoke("Objects_Move", New Object() {Username, Password, FieldToFindBy, ObjectType, DestinationPath})
        ' The reply must be an object array or Nothing. Any other type throws on the cast.
        Return CType(results(0),Object())
    End Function
    
    ''' <summary>
    ''' Begin form of the move. The result is read back with EndObjects_Move.
    ''' </summary>
    Public Function BeginObjects_Move(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Objects_Move", New Object() {Username, Password, FieldToFindBy, ObjectType, DestinationPath}, callback, asyncState)
    End Function
    
    Public Function EndObjects_Move(ByVal asyncResult As System.IAsyncResult) As Object()
        ' Waits for the move to finish if needed, and rethrows any error from it.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Object())
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub Objects_MoveAsync(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String)
        Me.Objects_MoveAsync(Username, Password, FieldToFindBy, ObjectType, DestinationPath, Nothing)
    End Sub
    
    Public Overloads Sub Objects_MoveAsync(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String, ByVal userState As Object)
        ' The delegate is created once and reused for later moves.
        If (Me.Objects_MoveOperationCompleted Is Nothing) Then
            Me.Objects_MoveOperationCompleted = AddressOf Me.OnObjects_MoveOperationCompleted
        End If
        ' Overlapping asynchronous moves each need their own userState object.
        Me.InvokeAsync("Objects_Move", New Object() {Username, Password, FieldToFindBy, ObjectType, DestinationPath}, Me.Objects_MoveOperationCompleted, userState)
    End Sub
    
    Private Sub OnObjects_MoveOperationCompleted(ByVal arg As Object)
        ' With no handler on Objects_MoveCompleted, the move's outcome is not reported.
        If (Not (Me.Objects_MoveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Subscribers receive the result array with the error and cancellation flags, taken
            ' from the base class's completion arguments.
            RaiseEvent Objects_MoveCompleted(Me, New Objects_MoveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class

End Namespace
