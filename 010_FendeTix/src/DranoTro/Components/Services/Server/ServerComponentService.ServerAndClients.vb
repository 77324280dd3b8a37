' Exposes a set of remote user, client and server operations as SOAP RPC calls. Each operation can
' be reached in up to three styles built on SoapHttpClientProtocol: a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based call through
' InvokeAsync. In every style the request is an Object array holding the arguments in the order of
' the method's parameters. The reply is an Object array whose first element is the return value.
' The event-based calls share one pattern: a delegate field is filled on first use and passed to
' InvokeAsync; the matching private On...Completed handler receives InvokeCompletedEventArgs,
' repackages them into a typed event argument and raises the public ...Completed event. Option
' Strict On is why every reply element is converted with an explicit CType instead of being
' assigned straight from Object.
Option Strict On
Option Explicit On


Namespace DranoTro.Components.Services.Server
    
    Partial Public Class ServerComponentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an asynchronous User_GetHourlyRate call finishes. It turns the untyped
        ''' completion argument into the typed completed-event argument, so subscribers see Results,
        ''' Error, Cancelled and UserState in one object.
        ''' </summary>
        Private Sub OnUser_GetHourlyRateOperationCompleted(ByVal arg As Object)
            ' User_GetHourlyRateCompletedEvent is the hidden backing field Visual Basic creates
            ' for the User_GetHourlyRateCompleted event. It is Nothing while no handler is
            ' attached; in that case the result is dropped and no event argument is built.
            If (Not (Me.User_GetHourlyRateCompletedEvent) Is Nothing) Then
                ' The completion callback of InvokeAsync receives an InvokeCompletedEventArgs
                ' typed as Object, so this cast only restores its real type; any other argument
                ' would throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded as values, not thrown. A failed or cancelled
                ' call therefore still raises this event, and handlers must check Error and
                ' Cancelled before reading the result.
                RaiseEvent User_GetHourlyRateCompleted(Me, New User_GetHourlyRateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server#User_SendOutPasswordRecoveryNotification", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server")>  _
        Public Function User_SendOutPasswordRecoveryNotification(ByVal Email As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Invoke blocks until the reply arrives, sending Email as the only argument. A SOAP
            ' fault or a transport failure surfaces here as an exception rather than as a False
            ' return.
            Dim results() As Object = Me.Invoke("User_SendOutPasswordRecoveryNotification", New Object() {Email})
            ' Element 0 of the reply array is the return value. Under Option Strict the Object
            ' must be converted explicitly; a Nothing element converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginUser_SendOutPasswordRecoveryNotification(ByVal Email As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking and returns at once. The returned
            ' IAsyncResult must later be handed to EndUser_SendOutPasswordRecoveryNotification,
            ' which is where the reply or any error appears; callback, when given, is called once
            ' the call completes.
            Return Me.BeginInvoke("User_SendOutPasswordRecoveryNotification", New Object() {Email}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_SendOutPasswordRecoveryNotification(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke waits if the call has not finished yet. It then returns the reply array,
            ' or throws the error the request ended with, so exceptions from the Begin/End style
            ' surface here and not in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same conversion as the blocking call, so both styles yield the same Boolean
            ' for the same reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_SendOutPasswordRecoveryNotificationAsync(ByVal Email As String)
            ' Forwards with userState Nothing. Completions of calls started through this overload
            ' therefore carry no state that a handler could use to tell them apart.
            Me.User_SendOutPasswordRecoveryNotificationAsync(Email, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_SendOutPasswordRecoveryNotificationAsync(ByVal Email As String, ByVal userState As Object)
            ' The completion delegate is created only on first use and kept in the field. Later
            ' calls reuse that one delegate instead of allocating a new one each time.
            If (Me.User_SendOutPasswordRecoveryNotificationOperationCompleted Is Nothing) Then
                ' Points the delegate at the private handler below, which turns the base class
                ' callback into the public Completed event.
                Me.User_SendOutPasswordRecoveryNotificationOperationCompleted = AddressOf Me.OnUser_SendOutPasswordRecoveryNotificationOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the reply arrives, the base class calls the
            ' delegate with an InvokeCompletedEventArgs, posted through the synchronization
            ' context captured at this call (for example the UI thread of a Windows Forms caller);
            ' userState comes back unchanged inside that argument.
            Me.InvokeAsync("User_SendOutPasswordRecoveryNotification", New Object() {Email}, Me.User_SendOutPasswordRecoveryNotificationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the password recovery call. The typed argument built here gives
        ''' subscribers the Boolean reply along with the outcome flags.
        ''' </summary>
        Private Sub OnUser_SendOutPasswordRecoveryNotificationOperationCompleted(ByVal arg As Object)
            ' Without a subscriber nothing further happens, so an error from this call goes
            ' unnoticed unless a handler is attached before the call completes.
            If (Not (Me.User_SendOutPasswordRecoveryNotificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed as the whole reply array; the typed event argument is what
                ' picks out and converts its first element.
                RaiseEvent User_SendOutPasswordRecoveryNotificationCompleted(Me, New User_SendOutPasswordRecoveryNotificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server#Server_GetServerProperties", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server")>  _
        Public Function Server_GetServerProperties() As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' New Object(-1) {} has an upper bound of -1, which means zero elements, because the
            ' remote method takes no parameters.
            Dim results() As Object = Me.Invoke("Server_GetServerProperties", New Object(-1) {})
            ' Converting Nothing to String needs no default value, so an empty reply element
            ' arrives here as Nothing rather than raising an error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginServer_GetServerProperties(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array must stay in step with the one in the blocking call, since
            ' the base class matches it against this method's parameter list.
            Return Me.BeginInvoke("Server_GetServerProperties", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndServer_GetServerProperties(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the server properties call is done, then either returns the reply array
            ' or rethrows the stored failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The String conversion here matches the blocking call, so both styles give callers
            ' the same value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Server_GetServerPropertiesAsync()
            ' Passing Nothing as userState keeps the parameterless overload a thin shortcut over
            ' the one below.
            Me.Server_GetServerPropertiesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Server_GetServerPropertiesAsync(ByVal userState As Object)
            ' Filled once and then reused; every later call of this method passes the same
            ' delegate instance.
            If (Me.Server_GetServerPropertiesOperationCompleted Is Nothing) Then
                Me.Server_GetServerPropertiesOperationCompleted = AddressOf Me.OnServer_GetServerPropertiesOperationCompleted
            End If
            ' Starts the request and returns at once. The reply is delivered only through
            ' Server_GetServerPropertiesCompleted, so callers must subscribe before this call to
            ' see it.
            Me.InvokeAsync("Server_GetServerProperties", New Object(-1) {}, Me.Server_GetServerPropertiesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the delegate set up above, after the server properties request ends with a
        ''' reply, an error or a cancellation.
        ''' </summary>
        Private Sub OnServer_GetServerPropertiesOperationCompleted(ByVal arg As Object)
            If (Not (Me.Server_GetServerPropertiesCompletedEvent) Is Nothing) Then
                ' Restores the argument type the base class passes to its completion callbacks.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised with Me as sender, so one handler can serve several proxy
                ' instances and tell them apart.
                RaiseEvent Server_GetServerPropertiesCompleted(Me, New Server_GetServerPropertiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server#Server_CreateClient", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server")>  _
        Public Function Server_CreateClient(ByVal UserName As String, ByVal ClientInformationXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Sends UserName first and ClientInformationXML second. The array order must match
            ' this method's parameter order, because the base class pairs array elements with the
            ' attributed method's parameters by position.
            Dim results() As Object = Me.Invoke("Server_CreateClient", New Object() {UserName, ClientInformationXML})
            ' A Nothing reply element converts to 0, so a caller cannot tell an empty reply apart
            ' from a real 0 result.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginServer_CreateClient(ByVal UserName As String, ByVal ClientInformationXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the argument array in the same order as the blocking call; swapping the two
            ' strings here would send each value under the other parameter.
            Return Me.BeginInvoke("Server_CreateClient", New Object() {UserName, ClientInformationXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndServer_CreateClient(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits for the create-client call if needed, then returns its reply array or throws
            ' the failure it ended with.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer conversion as the blocking call, Nothing becoming 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Server_CreateClientAsync(ByVal UserName As String, ByVal ClientInformationXML As String)
            ' Forwards both strings and a Nothing state to the full overload.
            Me.Server_CreateClientAsync(UserName, ClientInformationXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Server_CreateClientAsync(ByVal UserName As String, ByVal ClientInformationXML As String, ByVal userState As Object)
            ' The delegate field is checked for Nothing on every call, but the delegate is created
            ' only on the first one.
            If (Me.Server_CreateClientOperationCompleted Is Nothing) Then
                Me.Server_CreateClientOperationCompleted = AddressOf Me.OnServer_CreateClientOperationCompleted
            End If
            ' Returns at once; the Integer result reaches callers only through
            ' Server_CreateClientCompleted.
            Me.InvokeAsync("Server_CreateClient", New Object() {UserName, ClientInformationXML}, Me.Server_CreateClientOperationCompleted, userState)
        End Sub
        
        Private Sub OnServer_CreateClientOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the created-client result, including any error, is
            ' discarded at this point.
            If (Not (Me.Server_CreateClientCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the four parts of the base class result in the typed argument that
                ' Server_CreateClientCompleted subscribers receive.
                RaiseEvent Server_CreateClientCompleted(Me, New Server_CreateClientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server#Server_DisconnectClient", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server")>  _
        Public Function Server_DisconnectClient(ByVal GUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' GUID is sent as a plain String with no format check here, so whatever text the
            ' caller passes goes to the server unchanged.
            Dim results() As Object = Me.Invoke("Server_DisconnectClient", New Object() {GUID})
            ' Nothing converts to False, so an empty reply reads the same as an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginServer_DisconnectClient(ByVal GUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the disconnect without blocking. Its reply is read only through
            ' EndServer_DisconnectClient with the returned IAsyncResult.
            Return Me.BeginInvoke("Server_DisconnectClient", New Object() {GUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndServer_DisconnectClient(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Any fault raised by the disconnect surfaces on this call rather than on
            ' BeginServer_DisconnectClient.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Server_DisconnectClientAsync(ByVal GUID As String)
            ' Shortcut that sends no user state.
            Me.Server_DisconnectClientAsync(GUID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Server_DisconnectClientAsync(ByVal GUID As String, ByVal userState As Object)
            ' Created on first use so repeated disconnect calls share one completion delegate.
            If (Me.Server_DisconnectClientOperationCompleted Is Nothing) Then
                Me.Server_DisconnectClientOperationCompleted = AddressOf Me.OnServer_DisconnectClientOperationCompleted
            End If
            ' Each call is sent independently; completions may arrive in any order, and userState
            ' is what lets a handler match a completion to its call.
            Me.InvokeAsync("Server_DisconnectClient", New Object() {GUID}, Me.Server_DisconnectClientOperationCompleted, userState)
        End Sub
        
        Private Sub OnServer_DisconnectClientOperationCompleted(ByVal arg As Object)
            ' Skips building the event argument when nobody listens for
            ' Server_DisconnectClientCompleted.
            If (Not (Me.Server_DisconnectClientCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel inside the argument, so handlers must check them
                ' before reading the Boolean result.
                RaiseEvent Server_DisconnectClientCompleted(Me, New Server_DisconnectClientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server#Server_EditClient", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server")>  _
        Public Function Server_EditClient(ByVal UserName As String, ByVal ClientPropertiesXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' UserName comes first and ClientPropertiesXML second, in the same positional order as
            ' this method's parameters.
            Dim results() As Object = Me.Invoke("Server_EditClient", New Object() {UserName, ClientPropertiesXML})
            ' Explicit Boolean conversion; Nothing yields False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginServer_EditClient(ByVal UserName As String, ByVal ClientPropertiesXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-string argument array as the blocking call, sent without blocking.
            Return Me.BeginInvoke("Server_EditClient", New Object() {UserName, ClientPropertiesXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndServer_EditClient(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Returns the edit reply array once complete, or throws the failure it ended with.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Server_EditClientAsync(ByVal UserName As String, ByVal ClientPropertiesXML As String)
            ' Forwards both strings with a Nothing state.
            Me.Server_EditClientAsync(UserName, ClientPropertiesXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Server_EditClientAsync(ByVal UserName As String, ByVal ClientPropertiesXML As String, ByVal userState As Object)
            ' Fills the completion delegate only once per proxy instance.
            If (Me.Server_EditClientOperationCompleted Is Nothing) Then
                Me.Server_EditClientOperationCompleted = AddressOf Me.OnServer_EditClientOperationCompleted
            End If
            ' Returns at once; the Boolean result reaches callers only through
            ' Server_EditClientCompleted.
            Me.InvokeAsync("Server_EditClient", New Object() {UserName, ClientPropertiesXML}, Me.Server_EditClientOperationCompleted, userState)
        End Sub
        
        Private Sub OnServer_EditClientOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the edit outcome is discarded here.
            If (Not (Me.Server_EditClientCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed argument from the base class result and raises the event with
                ' Me as sender.
                RaiseEvent Server_EditClientCompleted(Me, New Server_EditClientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server#Server_GetClients", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server")>  _
        Public Function Server_GetClients() As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Unlike the other calls, the reply element is returned with no cast. The caller gets
            ' whatever type the SOAP deserializer produced and must convert it itself.
            Dim results() As Object = Me.Invoke("Server_GetClients", New Object(-1) {})
            ' Returning Object keeps Option Strict satisfied without a conversion, so a wrong type
            ' only fails later where the caller casts it.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginServer_GetClients(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' No arguments, so an empty array with upper bound -1 is sent.
            Return Me.BeginInvoke("Server_GetClients", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndServer_GetClients(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits for the client list reply, or throws its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Left uncast, as in the blocking call.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Server_GetClientsAsync()
            ' Shortcut with a Nothing state.
            Me.Server_GetClientsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Server_GetClientsAsync(ByVal userState As Object)
            ' The completion delegate is shared by every later Server_GetClientsAsync call on this
            ' instance.
            If (Me.Server_GetClientsOperationCompleted Is Nothing) Then
                Me.Server_GetClientsOperationCompleted = AddressOf Me.OnServer_GetClientsOperationCompleted
            End If
            ' Starts the request and returns immediately; the list arrives through
            ' Server_GetClientsCompleted.
            Me.InvokeAsync("Server_GetClients", New Object(-1) {}, Me.Server_GetClientsOperationCompleted, userState)
        End Sub
        
        Private Sub OnServer_GetClientsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the returned list is dropped.
            If (Not (Me.Server_GetClientsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the completed event carrying the untyped reply array.
                RaiseEvent Server_GetClientsCompleted(Me, New Server_GetClientsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server#Server_GetClientInformation", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server")>  _
        Public Function Server_GetClientInformation(ByVal GUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Sends the GUID as the only argument and blocks until the information string comes
            ' back.
            Dim results() As Object = Me.Invoke("Server_GetClientInformation", New Object() {GUID})
            ' String conversion; an empty reply element stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginServer_GetClientInformation(ByVal GUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; the reply is read through EndServer_GetClientInformation.
            Return Me.BeginInvoke("Server_GetClientInformation", New Object() {GUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndServer_GetClientInformation(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion, then returns the reply array or throws the stored error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Server_GetClientInformationAsync(ByVal GUID As String)
            ' Forwards with no user state.
            Me.Server_GetClientInformationAsync(GUID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Server_GetClientInformationAsync(ByVal GUID As String, ByVal userState As Object)
            ' Delegate created once on first use.
            If (Me.Server_GetClientInformationOperationCompleted Is Nothing) Then
                Me.Server_GetClientInformationOperationCompleted = AddressOf Me.OnServer_GetClientInformationOperationCompleted
            End If
            ' Returns immediately; the information string arrives through
            ' Server_GetClientInformationCompleted.
            Me.InvokeAsync("Server_GetClientInformation", New Object() {GUID}, Me.Server_GetClientInformationOperationCompleted, userState)
        End Sub
        
        Private Sub OnServer_GetClientInformationOperationCompleted(ByVal arg As Object)
            ' Skips the work when no handler listens.
            If (Not (Me.Server_GetClientInformationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards reply, error, cancellation flag and state together in one typed
                ' argument.
                RaiseEvent Server_GetClientInformationCompleted(Me, New Server_GetClientInformationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server#Server_GetCentralServerHost", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server")>  _
        Public Function Server_GetCentralServerHost() As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Takes no arguments, so it sends the zero-element array and blocks until the host
            ' string is returned.
            Dim results() As Object = Me.Invoke("Server_GetCentralServerHost", New Object(-1) {})
            ' A Nothing reply element stays Nothing instead of becoming an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginServer_GetCentralServerHost(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the host request without blocking; pair it with
            ' EndServer_GetCentralServerHost.
            Return Me.BeginInvoke("Server_GetCentralServerHost", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndServer_GetCentralServerHost(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until done and rethrows any failure of the host request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Server_GetCentralServerHostAsync()
            ' Shortcut with no state.
            Me.Server_GetCentralServerHostAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Server_GetCentralServerHostAsync(ByVal userState As Object)
            ' Reuses the delegate after the first call.
            If (Me.Server_GetCentralServerHostOperationCompleted Is Nothing) Then
                Me.Server_GetCentralServerHostOperationCompleted = AddressOf Me.OnServer_GetCentralServerHostOperationCompleted
            End If
            ' The host string is delivered only through Server_GetCentralServerHostCompleted.
            Me.InvokeAsync("Server_GetCentralServerHost", New Object(-1) {}, Me.Server_GetCentralServerHostOperationCompleted, userState)
        End Sub
        
        Private Sub OnServer_GetCentralServerHostOperationCompleted(ByVal arg As Object)
            ' Without subscribers the host reply is discarded.
            If (Not (Me.Server_GetCentralServerHostCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packs the result parts into the typed argument and raises the event.
                RaiseEvent Server_GetCentralServerHostCompleted(Me, New Server_GetCentralServerHostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server#Server_GetWebClientPort", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server")>  _
        Public Function Server_GetWebClientPort() As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Returns the reply as an Integer; a Nothing element becomes 0, which callers would
            ' see as port 0.
            Dim results() As Object = Me.Invoke("Server_GetWebClientPort", New Object(-1) {})
            ' The explicit conversion is required by Option Strict because the reply element is
            ' typed Object.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginServer_GetWebClientPort(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking request for the port; read it through EndServer_GetWebClientPort.
            Return Me.BeginInvoke("Server_GetWebClientPort", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndServer_GetWebClientPort(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits for the port reply, or throws the failure it ended with.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking call, so Nothing gives 0 here too.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Server_GetWebClientPortAsync()
            ' Forwards with a Nothing state.
            Me.Server_GetWebClientPortAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Server_GetWebClientPortAsync(ByVal userState As Object)
            ' Created once, then reused for every later port request.
            If (Me.Server_GetWebClientPortOperationCompleted Is Nothing) Then
                Me.Server_GetWebClientPortOperationCompleted = AddressOf Me.OnServer_GetWebClientPortOperationCompleted
            End If
            ' Returns at once; the port arrives through Server_GetWebClientPortCompleted.
            Me.InvokeAsync("Server_GetWebClientPort", New Object(-1) {}, Me.Server_GetWebClientPortOperationCompleted, userState)
        End Sub
        
        Private Sub OnServer_GetWebClientPortOperationCompleted(ByVal arg As Object)
            ' Nothing further happens if the event has no handler.
            If (Not (Me.Server_GetWebClientPortCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the completed event with the typed argument built from the base class
                ' result.
                RaiseEvent Server_GetWebClientPortCompleted(Me, New Server_GetWebClientPortCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server#Server_CheckVersion", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server")>  _
        Public Function Server_CheckVersion(ByVal ClientVersion As String, ByVal ProgramGUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Sends ClientVersion first and ProgramGUID second, matching the parameter order the
            ' base class reads from this method.
            Dim results() As Object = Me.Invoke("Server_CheckVersion", New Object() {ClientVersion, ProgramGUID})
            ' The Integer result is whatever the server returns, converted from Object; Nothing
            ' becomes 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginServer_CheckVersion(ByVal ClientVersion As String, ByVal ProgramGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument order as the blocking call, sent without blocking.
            Return Me.BeginInvoke("Server_CheckVersion", New Object() {ClientVersion, ProgramGUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndServer_CheckVersion(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits for the version check to finish, or throws its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the reply element exactly as the blocking form does.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Server_CheckVersionAsync(ByVal ClientVersion As String, ByVal ProgramGUID As String)
            ' Forwards both strings with no user state.
            Me.Server_CheckVersionAsync(ClientVersion, ProgramGUID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Server_CheckVersionAsync(ByVal ClientVersion As String, ByVal ProgramGUID As String, ByVal userState As Object)
            ' Fills the delegate field on first use only.
            If (Me.Server_CheckVersionOperationCompleted Is Nothing) Then
                Me.Server_CheckVersionOperationCompleted = AddressOf Me.OnServer_CheckVersionOperationCompleted
            End If
            ' Returns immediately; the Integer result arrives through
            ' Server_CheckVersionCompleted.
            Me.InvokeAsync("Server_CheckVersion", New Object() {ClientVersion, ProgramGUID}, Me.Server_CheckVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnServer_CheckVersionOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the version check result is discarded.
            If (Not (Me.Server_CheckVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event so handlers can inspect Error and Cancelled before using the
                ' result.
                RaiseEvent Server_CheckVersionCompleted(Me, New Server_CheckVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server#Server_PluginIsEnabled", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCompo"& _ 
            "nent/DranoTro Server")>  _
        Public Function Server_PluginIsEnabled(ByVal PluginKeyName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Sends the plugin key as the only argument and blocks for the Boolean reply.
            Dim results() As Object = Me.Invoke("Server_PluginIsEnabled", New Object() {PluginKeyName})
            ' Nothing converts to False, so an empty reply reads as a disabled plugin.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginServer_PluginIsEnabled(ByVal PluginKeyName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; read the reply with EndServer_PluginIsEnabled.
            Return Me.BeginInvoke("Server_PluginIsEnabled", New Object() {PluginKeyName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndServer_PluginIsEnabled(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Waits for completion, then returns the reply array or throws the stored failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same Boolean conversion as the blocking call.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Server_PluginIsEnabledAsync(ByVal PluginKeyName As String)
            ' Shortcut that sends no user state.
            Me.Server_PluginIsEnabledAsync(PluginKeyName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Server_PluginIsEnabledAsync(ByVal PluginKeyName As String, ByVal userState As Object)
            ' Creates the completion delegate once and keeps it for later plugin checks.
            If (Me.Server_PluginIsEnabledOperationCompleted Is Nothing) Then
                Me.Server_PluginIsEnabledOperationCompleted = AddressOf Me.OnServer_PluginIsEnabledOperationCompleted
            End If
            ' Returns immediately; the base class calls the stored delegate with the
            ' InvokeCompletedEventArgs once the plugin check completes.
            Me.InvokeAsync("Server_PluginIsEnabled", New Object() {PluginKeyName}, Me.Server_PluginIsEnabledOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
