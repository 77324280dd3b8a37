' Sends field-definition and policy operations to a remote server as SOAP RPC requests through the
' SoapHttpClientProtocol base class, and defines event-argument classes that carry the results of
' asynchronous calls. Most operations come in three forms: a blocking call through Invoke, a
' Begin/End pair whose End method must receive the IAsyncResult from the matching Begin, and an
' event-based Async overload that raises a Completed event. In each form the server's return value
' arrives as element 0 of an object array and is cast to the declared type. The event-based
' overloads cache one completion callback per operation in a field and reuse it, and CancelAsync
' stops a pending event-based call by its userState.
Option Strict On
Option Explicit On


Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DranoTro.Components.Services.Server
    
    Partial Public Class ServerComponentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Function EndField_Add(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke blocks until the response arrives if it has not yet completed, and
            ' rethrows any SOAP fault or transport error raised during the call. The IAsyncResult
            ' must come from a BeginInvoke of the same operation on this instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the return value. If the server sends no value, CType converts
            ' Nothing to False for a Boolean, so an empty response cannot be told apart from a
            ' real False here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Field_AddAsync(ByVal FieldDefinitionXML As String)
            ' Passing Nothing as userState lets several of these calls run at once. The caller
            ' then cannot pick one of them out in the Completed event or cancel it by CancelAsync.
            Me.Field_AddAsync(FieldDefinitionXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Field_AddAsync(ByVal FieldDefinitionXML As String, ByVal userState As Object)
            ' The delegate is created on first use and stored in the field, so later calls reuse
            ' one SendOrPostCallback instead of allocating a new one each time.
            If (Me.Field_AddOperationCompleted Is Nothing) Then
                Me.Field_AddOperationCompleted = AddressOf Me.OnField_AddOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' callback and the Completed event run there, for example on a UI thread. A
            ' non-Nothing userState that is still in use by a pending call makes InvokeAsync
            ' throw, so each concurrent call needs its own state object.
            Me.InvokeAsync("Field_Add", New Object() {FieldDefinitionXML}, Me.Field_AddOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, whether the call succeeded, failed or was cancelled, and
        ''' turns the base class's generic completion data into the operation-specific event.
        ''' </summary>
        Private Sub OnField_AddOperationCompleted(ByVal arg As Object)
            ' The test reads the event's backing delegate. With no subscribers nothing is raised,
            ' and the result or error of the call is dropped without notice.
            If (Not (Me.Field_AddCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes an InvokeCompletedEventArgs to this callback, so the
                ' narrowing cast does not fail on the values that reach it.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged. Reading Result
                ' on the new args rethrows any stored error, so handlers should check Error or
                ' Cancelled before they read it.
                RaiseEvent Field_AddCompleted(Me, New Field_AddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerC"& _ 
            "omponent/DranoTro Server#Field_Update", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function Field_Update(ByVal PreviousFieldReferenceName As String, ByVal FieldDefinitionXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Invoke finds the SoapRpcMethod attribute through a method of this class with this
            ' exact name. If the method is renamed, the string must change with it, or the call
            ' fails at run time. The array order must match the parameter order, because RPC
            ' encoding sends the arguments by position.
            Dim results() As Object = Me.Invoke("Field_Update", New Object() {PreviousFieldReferenceName, FieldDefinitionXML})
            ' A response with no return element converts to False, as in the End method.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginField_Update(ByVal PreviousFieldReferenceName As String, ByVal FieldDefinitionXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The callback runs on a thread-pool thread, not the caller's
            ' context, and EndField_Update must later be called with the returned IAsyncResult to
            ' get the value or the error.
            Return Me.BeginInvoke("Field_Update", New Object() {PreviousFieldReferenceName, FieldDefinitionXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndField_Update(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Element 0 of the completed call's results is the Boolean the server returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Field_UpdateAsync(ByVal PreviousFieldReferenceName As String, ByVal FieldDefinitionXML As String)
            ' Forwards with a Nothing state, so this call cannot be cancelled on its own through
            ' CancelAsync.
            Me.Field_UpdateAsync(PreviousFieldReferenceName, FieldDefinitionXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Field_UpdateAsync(ByVal PreviousFieldReferenceName As String, ByVal FieldDefinitionXML As String, ByVal userState As Object)
            ' The cached delegate is shared by every Field_Update call on this instance. It points
            ' only to this instance's handler, so caching it does not mix results between
            ' instances.
            If (Me.Field_UpdateOperationCompleted Is Nothing) Then
                Me.Field_UpdateOperationCompleted = AddressOf Me.OnField_UpdateOperationCompleted
            End If
            ' Sends the same two arguments in the same order as the blocking Field_Update, so all
            ' three call forms reach the server in the same shape.
            Me.InvokeAsync("Field_Update", New Object() {PreviousFieldReferenceName, FieldDefinitionXML}, Me.Field_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnField_UpdateOperationCompleted(ByVal arg As Object)
            ' Without subscribers to Field_UpdateCompleted, the Boolean outcome and any error are
            ' lost.
            If (Not (Me.Field_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean is read later through the args' Result property, not here.
                RaiseEvent Field_UpdateCompleted(Me, New Field_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerC"& _ 
            "omponent/DranoTro Server#Field_Retrieve", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function Field_Retrieve(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The ObjectType enum value is serialized by SOAP encoding, so the client and server
            ' definitions of TheObjectType must agree on member names.
            Dim results() As Object = Me.Invoke("Field_Retrieve", New Object() {FieldReferenceName, ObjectType})
            ' CType of Nothing to String yields Nothing, so a missing return element reaches the
            ' caller as Nothing, not as an exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginField_Retrieve(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The arguments match the blocking overload, so the response to a Begin/End call has
            ' the same shape as the one from Field_Retrieve.
            Return Me.BeginInvoke("Field_Retrieve", New Object() {FieldReferenceName, ObjectType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndField_Retrieve(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the server's string as is. Any parsing of its content is left to the caller.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Field_RetrieveAsync(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType)
            ' Uses a Nothing state, so concurrent calls are allowed but cannot be told apart in
            ' the event.
            Me.Field_RetrieveAsync(FieldReferenceName, ObjectType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Field_RetrieveAsync(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType, ByVal userState As Object)
            ' Lazy creation keeps the handler allocation out of the constructor. Only the first
            ' call on the instance pays for it.
            If (Me.Field_RetrieveOperationCompleted Is Nothing) Then
                Me.Field_RetrieveOperationCompleted = AddressOf Me.OnField_RetrieveOperationCompleted
            End If
            ' Completion is posted back to the context that was current when this method ran.
            Me.InvokeAsync("Field_Retrieve", New Object() {FieldReferenceName, ObjectType}, Me.Field_RetrieveOperationCompleted, userState)
        End Sub
        
        Private Sub OnField_RetrieveOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing until a handler is attached, so a call made
            ' before subscribing completes silently.
            If (Not (Me.Field_RetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args wrap the whole results array. Their Result property extracts the
                ' string.
                RaiseEvent Field_RetrieveCompleted(Me, New Field_RetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerC"& _ 
            "omponent/DranoTro Server#Field_RetrieveFields", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function Field_RetrieveFields(ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            ' The only argument is the object type, sent as a one-element array.
            Dim results() As Object = Me.Invoke("Field_RetrieveFields", New Object() {ObjectType})
            ' The cast requires the server's return element to deserialize as an object array.
            ' Nothing passes through as Nothing, so callers should expect a Nothing array as well
            ' as an empty one.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginField_RetrieveFields(ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-argument array as the blocking form.
            Return Me.BeginInvoke("Field_RetrieveFields", New Object() {ObjectType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndField_RetrieveFields(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element types inside the returned array depend on how the response was deserialized,
            ' so callers must check each item before casting it.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Field_RetrieveFieldsAsync(ByVal ObjectType As TheObjectType)
            ' Starts the call with no state object.
            Me.Field_RetrieveFieldsAsync(ObjectType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Field_RetrieveFieldsAsync(ByVal ObjectType As TheObjectType, ByVal userState As Object)
            ' The delegate is cached per operation. Each operation keeps its own field so that
            ' completions are never routed to the wrong handler.
            If (Me.Field_RetrieveFieldsOperationCompleted Is Nothing) Then
                Me.Field_RetrieveFieldsOperationCompleted = AddressOf Me.OnField_RetrieveFieldsOperationCompleted
            End If
            ' The request goes out on a background thread. This method returns before any response
            ' arrives.
            Me.InvokeAsync("Field_RetrieveFields", New Object() {ObjectType}, Me.Field_RetrieveFieldsOperationCompleted, userState)
        End Sub
        
        Private Sub OnField_RetrieveFieldsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached.
            If (Not (Me.Field_RetrieveFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes on the raw results, the error and the cancellation flag for the handler
                ' to inspect.
                RaiseEvent Field_RetrieveFieldsCompleted(Me, New Field_RetrieveFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerC"& _ 
            "omponent/DranoTro Server#Field_Remove", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function Field_Remove(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Sends the name and the object type in the order of the signature, which the RPC
            ' request relies on.
            Dim results() As Object = Me.Invoke("Field_Remove", New Object() {FieldReferenceName, ObjectType})
            ' As with the other Boolean operations, a missing return element becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginField_Remove(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Hands the callback and state to BeginInvoke. The caller must pass the IAsyncResult
            ' to EndField_Remove.
            Return Me.BeginInvoke("Field_Remove", New Object() {FieldReferenceName, ObjectType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndField_Remove(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Throws here if the remote call failed, not in BeginField_Remove.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Field_RemoveAsync(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType)
            ' A Nothing userState leaves the call outside CancelAsync's reach.
            Me.Field_RemoveAsync(FieldReferenceName, ObjectType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Field_RemoveAsync(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType, ByVal userState As Object)
            ' Initialized only once. Later calls skip the assignment.
            If (Me.Field_RemoveOperationCompleted Is Nothing) Then
                Me.Field_RemoveOperationCompleted = AddressOf Me.OnField_RemoveOperationCompleted
            End If
            ' The argument array repeats the blocking form's order.
            Me.InvokeAsync("Field_Remove", New Object() {FieldReferenceName, ObjectType}, Me.Field_RemoveOperationCompleted, userState)
        End Sub
        
        Private Sub OnField_RemoveOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before casting, so no work is done when nobody listens.
            If (Not (Me.Field_RemoveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The new args carry the outcome to subscribers on the captured context.
                RaiseEvent Field_RemoveCompleted(Me, New Field_RemoveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerC"& _ 
            "omponent/DranoTro Server#Policy_Retrieve", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function Policy_Retrieve(ByVal PolicyName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' A single policy name is the only argument sent.
            Dim results() As Object = Me.Invoke("Policy_Retrieve", New Object() {PolicyName})
            ' Nothing converts to Nothing for a String, so an absent policy text surfaces as
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPolicy_Retrieve(ByVal PolicyName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request as Policy_Retrieve without blocking.
            Return Me.BeginInvoke("Policy_Retrieve", New Object() {PolicyName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPolicy_Retrieve(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any failure from the background request when the result is collected.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Policy_RetrieveAsync(ByVal PolicyName As String)
            ' Delegates with a Nothing state.
            Me.Policy_RetrieveAsync(PolicyName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Policy_RetrieveAsync(ByVal PolicyName As String, ByVal userState As Object)
            ' Creates the completion delegate on demand and stores it for reuse.
            If (Me.Policy_RetrieveOperationCompleted Is Nothing) Then
                Me.Policy_RetrieveOperationCompleted = AddressOf Me.OnPolicy_RetrieveOperationCompleted
            End If
            ' The single-element array holds the policy name.
            Me.InvokeAsync("Policy_Retrieve", New Object() {PolicyName}, Me.Policy_RetrieveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPolicy_RetrieveOperationCompleted(ByVal arg As Object)
            ' Without a handler on Policy_RetrieveCompleted, the retrieved string is discarded.
            If (Not (Me.Policy_RetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the state object it passed in, which lets it match
                ' concurrent requests.
                RaiseEvent Policy_RetrieveCompleted(Me, New Policy_RetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerC"& _ 
            "omponent/DranoTro Server#Policy_RetrieveAllPolicies", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function Policy_RetrieveAllPolicies() As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            ' New Object(-1) {} builds a zero-length array, because this operation takes no
            ' parameters. Passing Nothing instead of an empty array is not what Invoke expects.
            Dim results() As Object = Me.Invoke("Policy_RetrieveAllPolicies", New Object(-1) {})
            ' Nothing stays Nothing after the cast, so callers must handle a Nothing array.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginPolicy_RetrieveAllPolicies(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses an empty argument array, as the blocking form does.
            Return Me.BeginInvoke("Policy_RetrieveAllPolicies", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPolicy_RetrieveAllPolicies(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the array the server returned, not the results array itself.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Policy_RetrieveAllPoliciesAsync()
            ' The parameterless overload forwards a Nothing state.
            Me.Policy_RetrieveAllPoliciesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Policy_RetrieveAllPoliciesAsync(ByVal userState As Object)
            ' The cached callback field is specific to this operation.
            If (Me.Policy_RetrieveAllPoliciesOperationCompleted Is Nothing) Then
                Me.Policy_RetrieveAllPoliciesOperationCompleted = AddressOf Me.OnPolicy_RetrieveAllPoliciesOperationCompleted
            End If
            ' The zero-length argument array matches the operation's empty parameter list.
            Me.InvokeAsync("Policy_RetrieveAllPolicies", New Object(-1) {}, Me.Policy_RetrieveAllPoliciesOperationCompleted, userState)
        End Sub
        
        Private Sub OnPolicy_RetrieveAllPoliciesOperationCompleted(ByVal arg As Object)
            ' Skipped when no subscriber is attached.
            If (Not (Me.Policy_RetrieveAllPoliciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome so handlers read the array through Result.
                RaiseEvent Policy_RetrieveAllPoliciesCompleted(Me, New Policy_RetrieveAllPoliciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerC"& _ 
            "omponent/DranoTro Server#Policy_Remove", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function Policy_Remove(ByVal PolicyName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Sends only the policy name, so the server must identify the policy by name alone.
            Dim results() As Object = Me.Invoke("Policy_Remove", New Object() {PolicyName})
            ' False is returned both for a False reply and for a missing return element.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginPolicy_Remove(ByVal PolicyName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking counterpart of Policy_Remove with the same argument.
            Return Me.BeginInvoke("Policy_Remove", New Object() {PolicyName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPolicy_Remove(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Collects the Boolean after the background call has finished.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Policy_RemoveAsync(ByVal PolicyName As String)
            ' Forwards with no state object.
            Me.Policy_RemoveAsync(PolicyName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Policy_RemoveAsync(ByVal PolicyName As String, ByVal userState As Object)
            ' Fills the callback field once per instance.
            If (Me.Policy_RemoveOperationCompleted Is Nothing) Then
                Me.Policy_RemoveOperationCompleted = AddressOf Me.OnPolicy_RemoveOperationCompleted
            End If
            ' The policy name travels as the single argument.
            Me.InvokeAsync("Policy_Remove", New Object() {PolicyName}, Me.Policy_RemoveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPolicy_RemoveOperationCompleted(ByVal arg As Object)
            ' No handler means no notification of the removal outcome.
            If (Not (Me.Policy_RemoveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers read the outcome through Result, which throws if the call failed or
                ' was cancelled.
                RaiseEvent Policy_RemoveCompleted(Me, New Policy_RemoveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerC"& _ 
            "omponent/DranoTro Server#Policy_Add", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function Policy_Add(ByVal PolicyXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' The whole policy is sent as one XML string. This client does not parse or check it.
            Dim results() As Object = Me.Invoke("Policy_Add", New Object() {PolicyXML})
            ' Casts element 0 to Boolean. Nothing becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginPolicy_Add(ByVal PolicyXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single XML argument as the blocking Policy_Add.
            Return Me.BeginInvoke("Policy_Add", New Object() {PolicyXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPolicy_Add(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any server fault for the add is rethrown here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Policy_AddAsync(ByVal PolicyXML As String)
            ' Forwards with a Nothing state.
            Me.Policy_AddAsync(PolicyXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Policy_AddAsync(ByVal PolicyXML As String, ByVal userState As Object)
            ' Creates and caches the completion delegate on first use.
            If (Me.Policy_AddOperationCompleted Is Nothing) Then
                Me.Policy_AddOperationCompleted = AddressOf Me.OnPolicy_AddOperationCompleted
            End If
            ' Sends the XML exactly as the caller passed it.
            Me.InvokeAsync("Policy_Add", New Object() {PolicyXML}, Me.Policy_AddOperationCompleted, userState)
        End Sub
        
        Private Sub OnPolicy_AddOperationCompleted(ByVal arg As Object)
            ' A missing handler drops the Boolean result.
            If (Not (Me.Policy_AddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results through unchanged.
                RaiseEvent Policy_AddCompleted(Me, New Policy_AddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerC"& _ 
            "omponent/DranoTro Server#Policy_Update", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server")>  _
        Public Function Policy_Update(ByVal PolicyName As String, ByVal PolicyXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Name first, then XML: the order must match the server's parameter order, because RPC
            ' encoding binds arguments by position.
            Dim results() As Object = Me.Invoke("Policy_Update", New Object() {PolicyName, PolicyXML})
            ' Converts element 0, treating a missing value as False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginPolicy_Update(ByVal PolicyName As String, ByVal PolicyXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same two-element argument array as Policy_Update.
            Return Me.BeginInvoke("Policy_Update", New Object() {PolicyName, PolicyXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPolicy_Update(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Completes the Begin/End pair and returns the server's Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Policy_UpdateAsync(ByVal PolicyName As String, ByVal PolicyXML As String)
            ' Forwards with no state object.
            Me.Policy_UpdateAsync(PolicyName, PolicyXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Policy_UpdateAsync(ByVal PolicyName As String, ByVal PolicyXML As String, ByVal userState As Object)
            ' Created once and reused for every later update call.
            If (Me.Policy_UpdateOperationCompleted Is Nothing) Then
                Me.Policy_UpdateOperationCompleted = AddressOf Me.OnPolicy_UpdateOperationCompleted
            End If
            ' The argument order matches the blocking form.
            Me.InvokeAsync("Policy_Update", New Object() {PolicyName, PolicyXML}, Me.Policy_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnPolicy_UpdateOperationCompleted(ByVal arg As Object)
            ' Nothing happens if Policy_UpdateCompleted has no handlers.
            If (Not (Me.Policy_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry the same results array the base class produced.
                RaiseEvent Policy_UpdateCompleted(Me, New Policy_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels only the pending event-based call that was started with this exact
            ' userState. Its Completed event then reports Cancelled, and reading Result throws.
            ' Begin/End calls are not affected.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Guards against a Nothing URL before any Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for text that is not an absolute URI.
            ' That exception is not caught here, so it reaches the caller.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host or a lower port gives False.
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReportQuery_CreateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results array from the completed call. Element 0 is the server's return
        ''' value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create these args, and the array is stored as
        ''' passed in.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference without copying it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before any result is read: a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to String. Nothing stays Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReportQuery_RetrieveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the completed call's results. Only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept as given. The base class keeps the error, cancellation flag and
            ' state.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards Result so a failed or cancelled call cannot return a misleading value.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsConnectedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of the completed call. Element 0 is expected to hold a Boolean.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array for later reading through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Rethrows a stored error or reports cancellation before the cast runs.
                Me.RaiseExceptionIfNecessary
                ' Nothing in element 0 converts to False, so a missing value reads as not
                ' connected.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class System_GetInitialCollectionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array whose element 0 is handed out as an untyped Object.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array so Result can read it after the base checks.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws if the call failed or was cancelled, so Result only returns on success.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 without conversion. The caller must cast it to the type it
                ' expects.
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
End Namespace
