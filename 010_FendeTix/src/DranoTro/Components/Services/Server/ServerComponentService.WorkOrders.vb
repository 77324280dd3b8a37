' Gives client code typed calls to a remote SOAP RPC service for work orders, user registration, a
' settings refresh and bulletins, with each operation wrapped three ways on top of
' SoapHttpClientProtocol. A blocking method puts its arguments in an object array, passes them to
' Invoke and casts the first result slot. A Begin/End pair splits the same call across an
' IAsyncResult. An XAsync overload pair starts InvokeAsync and later reports through an XCompleted
' event. Each operation's async overloads share one callback delegate kept in a field, built on
' first use and reused, and that callback raises the event only when a handler is attached.
Option Strict On
Option Explicit On


Namespace DranoTro.Components.Services.Server
    
    Partial Public Class ServerComponentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom"& _ 
            "ponent/DranoTro Server#WorkOrder_Submit", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function WorkOrder_Submit(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            ' Invoke finds the attributes of the calling method by this name to build the SOAP
            ' message, so the string must equal the method's own name. The array order must match
            ' the parameter order: credentials first, then the work order XML text, sent as a
            ' plain string. The call blocks until a response arrives or the proxy's Timeout
            ' passes.
            Dim results() As Object = Me.Invoke("WorkOrder_Submit", New Object() {UserName, Password, WorkOrderXML})
            ' Invoke puts the return value in slot 0, followed by any out parameters, and there
            ' are none here. The cast to Object() throws InvalidCastException if the returned
            ' element was not read as an array. A nil return passes through as Nothing.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrder_Submit(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult is the only
            ' handle EndWorkOrder_Submit can take. The callback, if given, runs when the response
            ' arrives, and asyncState can be read back from the IAsyncResult.
            Return Me.BeginInvoke("WorkOrder_Submit", New Object() {UserName, Password, WorkOrderXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrder_Submit(ByVal asyncResult As System.IAsyncResult) As Object()
            ' EndInvoke waits if the request is still running. It throws any SOAP or transport
            ' failure here, not in BeginWorkOrder_Submit, so error handling belongs around this
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same slot-0 cast as the blocking WorkOrder_Submit, so both paths give callers the
            ' same shape of result.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_SubmitAsync(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String)
            ' Passing Nothing as userState leaves the completion event without a token, so a
            ' handler cannot tell overlapping WorkOrder_Submit calls apart.
            Me.WorkOrder_SubmitAsync(UserName, Password, WorkOrderXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_SubmitAsync(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String, ByVal userState As Object)
            ' The delegate is created only on the first async call and then reused by every later
            ' WorkOrder_SubmitAsync call on this proxy.
            If (Me.WorkOrder_SubmitOperationCompleted Is Nothing) Then
                Me.WorkOrder_SubmitOperationCompleted = AddressOf Me.OnWorkOrder_SubmitOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' callback, and therefore the event, runs on that context, for example the UI thread
            ' when started from a form. Failures do not throw here; they arrive in the event's
            ' Error.
            Me.InvokeAsync("WorkOrder_Submit", New Object() {UserName, Password, WorkOrderXML}, Me.WorkOrder_SubmitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs built by InvokeAsync. It is typed as Object
        ''' because it is called through a SendOrPostCallback delegate.
        ''' </summary>
        Private Sub OnWorkOrder_SubmitOperationCompleted(ByVal arg As Object)
            ' WorkOrder_SubmitCompletedEvent is the backing field VB creates for the event. With
            ' no handler attached, the result and any error are dropped without notice.
            If (Not (Me.WorkOrder_SubmitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args get the whole Results array together with Error, Cancelled and
                ' the userState passed to WorkOrder_SubmitAsync, so a handler can match the
                ' completion to its call.
                RaiseEvent WorkOrder_SubmitCompleted(Me, New WorkOrder_SubmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom"& _ 
            "ponent/DranoTro Server#User_Register", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function User_Register(ByVal UserXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            ' Sends only the user XML text, with no separate credentials. Slot 0 is cast to
            ' Object() exactly as in WorkOrder_Submit.
            Dim results() As Object = Me.Invoke("User_Register", New Object() {UserXML})
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginUser_Register(ByVal UserXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The XML text is the only entry in the array. EndUser_Register must later be given
            ' this IAsyncResult to collect the value or the error.
            Return Me.BeginInvoke("User_Register", New Object() {UserXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_Register(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke throws here for a failed registration call, then slot 0 is cast to
            ' Object().
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_RegisterAsync(ByVal UserXML As String)
            ' Delegates to the userState overload with Nothing, so both overloads share one code
            ' path and one callback field.
            Me.User_RegisterAsync(UserXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_RegisterAsync(ByVal UserXML As String, ByVal userState As Object)
            ' The field is assigned only while it is Nothing, so the first User_RegisterAsync call
            ' fixes the callback used by all later ones.
            If (Me.User_RegisterOperationCompleted Is Nothing) Then
                Me.User_RegisterOperationCompleted = AddressOf Me.OnUser_RegisterOperationCompleted
            End If
            ' Returns at once. The outcome, including a fault, is reported only through
            ' User_RegisterCompleted.
            Me.InvokeAsync("User_Register", New Object() {UserXML}, Me.User_RegisterOperationCompleted, userState)
        End Sub
        
        Private Sub OnUser_RegisterOperationCompleted(ByVal arg As Object)
            ' Skips the cast and the event when nobody subscribed to User_RegisterCompleted.
            If (Not (Me.User_RegisterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error or Cancelled in these args replaces a thrown exception for the async path.
                RaiseEvent User_RegisterCompleted(Me, New User_RegisterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom"& _ 
            "ponent/DranoTro Server#RefreshSettings", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function RefreshSettings() As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' New Object(-1) {} is a zero-length array, because an upper bound of -1 gives no
            ' elements. It matches a server operation that takes no parameters.
            Dim results() As Object = Me.Invoke("RefreshSettings", New Object(-1) {})
            ' The declared return type is Object, so CType performs no conversion and callers must
            ' inspect the runtime type themselves.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Function BeginRefreshSettings(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the blocking call. The request body carries
            ' only the operation element.
            Return Me.BeginInvoke("RefreshSettings", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRefreshSettings(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns slot 0 unchanged. A nil return becomes Nothing, and a fault is thrown by
            ' EndInvoke above.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RefreshSettingsAsync()
            ' The no-argument overload forwards Nothing as the state token.
            Me.RefreshSettingsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RefreshSettingsAsync(ByVal userState As Object)
            ' Lazily binds OnRefreshSettingsOperationCompleted once. Later calls reuse the stored
            ' delegate.
            If (Me.RefreshSettingsOperationCompleted Is Nothing) Then
                Me.RefreshSettingsOperationCompleted = AddressOf Me.OnRefreshSettingsOperationCompleted
            End If
            ' Starts the parameterless call. The result is delivered through
            ' RefreshSettingsCompleted.
            Me.InvokeAsync("RefreshSettings", New Object(-1) {}, Me.RefreshSettingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRefreshSettingsOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field so that no args object is built when no handler is
            ' attached.
            If (Not (Me.RefreshSettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results here holds the single Object slot that RefreshSettings returns
                ' synchronously.
                RaiseEvent RefreshSettingsCompleted(Me, New RefreshSettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom"& _ 
            "ponent/DranoTro Server#Bulletin_GetAllSpecific", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function Bulletin_GetAllSpecific(ByVal Username As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            ' Sends only the user name, with no password, unlike the work order operations in this
            ' class.
            Dim results() As Object = Me.Invoke("Bulletin_GetAllSpecific", New Object() {Username})
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginBulletin_GetAllSpecific(ByVal Username As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element array carries Username in the position the server signature expects.
            Return Me.BeginInvoke("Bulletin_GetAllSpecific", New Object() {Username}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBulletin_GetAllSpecific(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast to Object() throws InvalidCastException if slot 0 is a scalar rather than
            ' an array.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Bulletin_GetAllSpecificAsync(ByVal Username As String)
            ' Forwards to the full overload with no userState.
            Me.Bulletin_GetAllSpecificAsync(Username, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Bulletin_GetAllSpecificAsync(ByVal Username As String, ByVal userState As Object)
            ' The callback field is created on first use and shared by later
            ' Bulletin_GetAllSpecificAsync calls.
            If (Me.Bulletin_GetAllSpecificOperationCompleted Is Nothing) Then
                Me.Bulletin_GetAllSpecificOperationCompleted = AddressOf Me.OnBulletin_GetAllSpecificOperationCompleted
            End If
            ' Async failures surface in the event's Error, not as exceptions from this call.
            Me.InvokeAsync("Bulletin_GetAllSpecific", New Object() {Username}, Me.Bulletin_GetAllSpecificOperationCompleted, userState)
        End Sub
        
        Private Sub OnBulletin_GetAllSpecificOperationCompleted(ByVal arg As Object)
            ' No subscriber means the completed call's result is discarded.
            If (Not (Me.Bulletin_GetAllSpecificCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Bulletin_GetAllSpecificCompleted(Me, New Bulletin_GetAllSpecificCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom"& _ 
            "ponent/DranoTro Server#WorkOrder_Statistics", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function WorkOrder_Statistics(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' SearchXML follows the user name and password in the array, matching the parameter
            ' order. The statistics come back as one string in slot 0.
            Dim results() As Object = Me.Invoke("WorkOrder_Statistics", New Object() {Username, Password, SearchXML})
            ' CType to String leaves a nil return as Nothing, not an empty string, so callers must
            ' check for Nothing before parsing the text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrder_Statistics(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three values in the same order as the blocking call. Reordering here alone
            ' would send mismatched SOAP parameters.
            Return Me.BeginInvoke("WorkOrder_Statistics", New Object() {Username, Password, SearchXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrder_Statistics(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke throws on failure. Otherwise slot 0 converts to String as in
            ' WorkOrder_Statistics.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_StatisticsAsync(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String)
            Me.WorkOrder_StatisticsAsync(Username, Password, SearchXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_StatisticsAsync(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String, ByVal userState As Object)
            ' Binds OnWorkOrder_StatisticsOperationCompleted only once for the lifetime of the
            ' proxy instance.
            If (Me.WorkOrder_StatisticsOperationCompleted Is Nothing) Then
                Me.WorkOrder_StatisticsOperationCompleted = AddressOf Me.OnWorkOrder_StatisticsOperationCompleted
            End If
            ' Starts the request and returns at once. The string result arrives in
            ' WorkOrder_StatisticsCompleted.
            Me.InvokeAsync("WorkOrder_Statistics", New Object() {Username, Password, SearchXML}, Me.WorkOrder_StatisticsOperationCompleted, userState)
        End Sub
        
        Private Sub OnWorkOrder_StatisticsOperationCompleted(ByVal arg As Object)
            ' Raises nothing when the event has no handler.
            If (Not (Me.WorkOrder_StatisticsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WorkOrder_StatisticsCompleted(Me, New WorkOrder_StatisticsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom"& _ 
            "ponent/DranoTro Server#WorkOrder_RetrieveWebClient", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function WorkOrder_RetrieveWebClient(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Identifier is an Integer boxed into the array and serialized as a SOAP integer after
            ' the credentials.
            Dim results() As Object = Me.Invoke("WorkOrder_RetrieveWebClient", New Object() {UserName, Password, Identifier})
            ' The return is typed Object, so whatever the server sends for this work order is
            ' handed back without conversion.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrder_RetrieveWebClient(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Mirrors the blocking argument array. EndWorkOrder_RetrieveWebClient needs the
            ' returned IAsyncResult.
            Return Me.BeginInvoke("WorkOrder_RetrieveWebClient", New Object() {UserName, Password, Identifier}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrder_RetrieveWebClient(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns slot 0 as is after EndInvoke has thrown any fault.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_RetrieveWebClientAsync(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer)
            Me.WorkOrder_RetrieveWebClientAsync(UserName, Password, Identifier, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_RetrieveWebClientAsync(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer, ByVal userState As Object)
            ' First-call creation of the shared completion delegate for this operation.
            If (Me.WorkOrder_RetrieveWebClientOperationCompleted Is Nothing) Then
                Me.WorkOrder_RetrieveWebClientOperationCompleted = AddressOf Me.OnWorkOrder_RetrieveWebClientOperationCompleted
            End If
            ' Completion runs on the synchronization context captured here.
            Me.InvokeAsync("WorkOrder_RetrieveWebClient", New Object() {UserName, Password, Identifier}, Me.WorkOrder_RetrieveWebClientOperationCompleted, userState)
        End Sub
        
        Private Sub OnWorkOrder_RetrieveWebClientOperationCompleted(ByVal arg As Object)
            ' Only builds event args when a handler is present.
            If (Not (Me.WorkOrder_RetrieveWebClientCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WorkOrder_RetrieveWebClientCompleted(Me, New WorkOrder_RetrieveWebClientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom"& _ 
            "ponent/DranoTro Server#WorkOrder_Approve", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function WorkOrder_Approve(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer, ByVal Approved As Boolean) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Approved is boxed after the identifier, in the same order as the parameters.
            Dim results() As Object = Me.Invoke("WorkOrder_Approve", New Object() {UserName, Password, Identifier, Approved})
            ' CType unboxes the Boolean. If the server returns nil, VB converts Nothing to False,
            ' so a missing result cannot be told from a False one.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrder_Approve(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer, ByVal Approved As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same four values. The Boolean result is read only by
            ' EndWorkOrder_Approve.
            Return Me.BeginInvoke("WorkOrder_Approve", New Object() {UserName, Password, Identifier, Approved}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrder_Approve(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking call, so a nil result here also becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_ApproveAsync(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer, ByVal Approved As Boolean)
            ' Forwards Nothing as userState, leaving the completion with no caller token.
            Me.WorkOrder_ApproveAsync(UserName, Password, Identifier, Approved, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_ApproveAsync(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer, ByVal Approved As Boolean, ByVal userState As Object)
            ' The delegate is stored once and then reused by later approvals.
            If (Me.WorkOrder_ApproveOperationCompleted Is Nothing) Then
                Me.WorkOrder_ApproveOperationCompleted = AddressOf Me.OnWorkOrder_ApproveOperationCompleted
            End If
            ' Returns before the server answers. Success, failure and the Boolean all come through
            ' WorkOrder_ApproveCompleted.
            Me.InvokeAsync("WorkOrder_Approve", New Object() {UserName, Password, Identifier, Approved}, Me.WorkOrder_ApproveOperationCompleted, userState)
        End Sub
        
        Private Sub OnWorkOrder_ApproveOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the approval result is lost.
            If (Not (Me.WorkOrder_ApproveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean sits in Results slot 0, alongside Error and Cancelled.
                RaiseEvent WorkOrder_ApproveCompleted(Me, New WorkOrder_ApproveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom"& _ 
            "ponent/DranoTro Server#WorkOrder_Properties", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function WorkOrder_Properties(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Same three-argument shape as WorkOrder_RetrieveWebClient. The method name alone
            ' selects the server operation, and the result is read as a string.
            Dim results() As Object = Me.Invoke("WorkOrder_Properties", New Object() {UserName, Password, Identifier})
            ' A nil return stays Nothing after the String cast.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrder_Properties(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the properties request. The string comes back through
            ' EndWorkOrder_Properties.
            Return Me.BeginInvoke("WorkOrder_Properties", New Object() {UserName, Password, Identifier}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrder_Properties(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Faults are thrown by EndInvoke before this cast runs.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_PropertiesAsync(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer)
            Me.WorkOrder_PropertiesAsync(UserName, Password, Identifier, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_PropertiesAsync(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer, ByVal userState As Object)
            ' Creates the completion delegate on the first async call only.
            If (Me.WorkOrder_PropertiesOperationCompleted Is Nothing) Then
                Me.WorkOrder_PropertiesOperationCompleted = AddressOf Me.OnWorkOrder_PropertiesOperationCompleted
            End If
            ' The result string arrives in WorkOrder_PropertiesCompleted on the captured context.
            Me.InvokeAsync("WorkOrder_Properties", New Object() {UserName, Password, Identifier}, Me.WorkOrder_PropertiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnWorkOrder_PropertiesOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before building the event args.
            If (Not (Me.WorkOrder_PropertiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WorkOrder_PropertiesCompleted(Me, New WorkOrder_PropertiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom"& _ 
            "ponent/DranoTro Server#WorkOrder_GetLastWriteInfo", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function WorkOrder_GetLastWriteInfo(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Takes the same credentials and identifier as WorkOrder_Properties. Only the
            ' operation name in the attribute and in this string differs.
            Dim results() As Object = Me.Invoke("WorkOrder_GetLastWriteInfo", New Object() {UserName, Password, Identifier})
            ' The string from slot 0 is returned without parsing. Nothing marks a nil return.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrder_GetLastWriteInfo(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call. The paired End method converts the result to String.
            Return Me.BeginInvoke("WorkOrder_GetLastWriteInfo", New Object() {UserName, Password, Identifier}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrder_GetLastWriteInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke throws any failure. Otherwise the slot-0 string is returned.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_GetLastWriteInfoAsync(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer)
            Me.WorkOrder_GetLastWriteInfoAsync(UserName, Password, Identifier, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_GetLastWriteInfoAsync(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer, ByVal userState As Object)
            ' The callback field is set only while it is Nothing.
            If (Me.WorkOrder_GetLastWriteInfoOperationCompleted Is Nothing) Then
                Me.WorkOrder_GetLastWriteInfoOperationCompleted = AddressOf Me.OnWorkOrder_GetLastWriteInfoOperationCompleted
            End If
            ' The outcome comes only through WorkOrder_GetLastWriteInfoCompleted.
            Me.InvokeAsync("WorkOrder_GetLastWriteInfo", New Object() {UserName, Password, Identifier}, Me.WorkOrder_GetLastWriteInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnWorkOrder_GetLastWriteInfoOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event args are built and the result is discarded.
            If (Not (Me.WorkOrder_GetLastWriteInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WorkOrder_GetLastWriteInfoCompleted(Me, New WorkOrder_GetLastWriteInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom"& _ 
            "ponent/DranoTro Server#WorkOrder_GetFieldValue", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function WorkOrder_GetFieldValue(ByVal UserName As String, ByVal Password As String, ByVal FieldName As String, ByVal Identifier As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' FieldName sits between the password and the identifier. This array, the Begin array
            ' and the Async array must keep that order to match the parameters described by the
            ' attribute.
            Dim results() As Object = Me.Invoke("WorkOrder_GetFieldValue", New Object() {UserName, Password, FieldName, Identifier})
            ' The field's value comes back as a string. A nil return is Nothing rather than an
            ' empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrder_GetFieldValue(ByVal UserName As String, ByVal Password As String, ByVal FieldName As String, ByVal Identifier As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the four-value order used by the blocking call.
            Return Me.BeginInvoke("WorkOrder_GetFieldValue", New Object() {UserName, Password, FieldName, Identifier}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrder_GetFieldValue(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Failures are thrown by EndInvoke. Otherwise slot 0 converts to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_GetFieldValueAsync(ByVal UserName As String, ByVal Password As String, ByVal FieldName As String, ByVal Identifier As Integer)
            ' Forwards Nothing as userState to the full overload.
            Me.WorkOrder_GetFieldValueAsync(UserName, Password, FieldName, Identifier, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrder_GetFieldValueAsync(ByVal UserName As String, ByVal Password As String, ByVal FieldName As String, ByVal Identifier As Integer, ByVal userState As Object)
            ' The completion delegate is created once and reused by later field lookups.
            If (Me.WorkOrder_GetFieldValueOperationCompleted Is Nothing) Then
                Me.WorkOrder_GetFieldValueOperationCompleted = AddressOf Me.OnWorkOrder_GetFieldValueOperationCompleted
            End If
            ' Overlapping lookups for different fields can be told apart only through distinct
            ' userState values.
            Me.InvokeAsync("WorkOrder_GetFieldValue", New Object() {UserName, Password, FieldName, Identifier}, Me.WorkOrder_GetFieldValueOperationCompleted, userState)
        End Sub
        
        Private Sub OnWorkOrder_GetFieldValueOperationCompleted(ByVal arg As Object)
            ' Without a handler on WorkOrder_GetFieldValueCompleted, the looked-up value is
            ' dropped.
            If (Not (Me.WorkOrder_GetFieldValueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args carry Results, Error, Cancelled and the caller's userState.
                RaiseEvent WorkOrder_GetFieldValueCompleted(Me, New WorkOrder_GetFieldValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
