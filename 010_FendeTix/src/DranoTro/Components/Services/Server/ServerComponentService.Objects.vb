' Exposes the remote object operations of a SOAP RPC service as client methods, and offers each
' one in three calling styles that all go through the inherited SOAP client plumbing. The blocking
' form calls Invoke and unwraps the first element of the reply. The Begin/End pair splits that
' same call around an IAsyncResult. The Async overloads start the call through InvokeAsync and
' later raise a matching Completed event through a private handler. In every style the arguments
' are packed into an object array in the order of the public method's parameter list, and the name
' string passed with them must equal that method's name.
Imports FendeTix.DranoTro.Components.Services.Server

Namespace DranoTro.Components.Services.Server
Partial Public Class ServerComponentService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol


    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server#Objects_Retrieve", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server")> _
    Public Function Objects_Retrieve(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' Invoke finds this method's SOAP metadata by the name string, so the string must match
        ' the public method name exactly. The argument array is serialized by position, so its
        ' order must follow the parameter list: credentials first, ObjectType last. A server fault
        ' or transport error comes back here as a thrown exception, not as a return value.
        Dim results() As Object = Me.Invoke("Objects_Retrieve", New Object() {Username, Password, FieldToFindBy, ObjectType})
        ' Element 0 of the reply holds the return value. The cast throws InvalidCastException if
        ' the server sends anything other than an object array, while a Nothing element passes
        ' through as Nothing.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Function BeginObjects_Retrieve(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same request without blocking. The callback and asyncState go straight to the
        ' inherited protocol, and the returned IAsyncResult is the token EndObjects_Retrieve needs
        ' to collect the result.
        Return Me.BeginInvoke("Objects_Retrieve", New Object() {Username, Password, FieldToFindBy, ObjectType}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndObjects_Retrieve(ByVal asyncResult As System.IAsyncResult) As Object()
        ' EndInvoke waits for the request begun by BeginObjects_Retrieve on this proxy to finish
        ' and rethrows any failure it produced, so errors appear here rather than in the Begin
        ' call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unwraps the reply exactly as the blocking form does, so both styles return the same
        ' value for the same reply.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Overloads Sub Objects_RetrieveAsync(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType)
        ' Passes Nothing as userState, so the Completed event carries Nothing in UserState.
        ' Callers running several retrievals at once cannot tell their completions apart and
        ' should use the overload that takes a state.
        Me.Objects_RetrieveAsync(Username, Password, FieldToFindBy, ObjectType, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Objects_RetrieveAsync(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal userState As Object)
        ' The completion delegate is created on first use and kept in a field, so later async
        ' calls of this operation reuse it instead of allocating a new one each time.
        If (Me.Objects_RetrieveOperationCompleted Is Nothing) Then
            Me.Objects_RetrieveOperationCompleted = AddressOf Me.OnObjects_RetrieveOperationCompleted
        End If
        ' InvokeAsync returns at once. When the reply arrives it calls the cached delegate with an
        ' InvokeCompletedEventArgs, posted to the synchronization context that was current when
        ' this call was made, for example a Windows Forms UI thread.
        Me.InvokeAsync("Objects_Retrieve", New Object() {Username, Password, FieldToFindBy, ObjectType}, Me.Objects_RetrieveOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Turns the untyped completion callback into the typed Objects_RetrieveCompleted event. It is
    ''' reached only through the delegate cached in Objects_RetrieveAsync.
    ''' </summary>
    Private Sub OnObjects_RetrieveOperationCompleted(ByVal arg As Object)
        ' Objects_RetrieveCompletedEvent is the event's backing delegate and is Nothing while no
        ' handler is attached, so a completion with no listener is dropped without building event
        ' arguments.
        If (Not (Me.Objects_RetrieveCompletedEvent) Is Nothing) Then
            ' The argument InvokeAsync hands its callback is an InvokeCompletedEventArgs, so this
            ' cast matches what the inherited protocol supplies.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are copied into the typed arguments
            ' unchanged. A failed call therefore still raises the event with Error set, and
            ' handlers should check Error and Cancelled before using the result.
            RaiseEvent Objects_RetrieveCompleted(Me, New Objects_RetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server#Objects_Save", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server")> _
    Public Function Objects_Save(ByVal Username As String, ByVal Password As String, ByVal ObjectXML As String, ByVal FieldToSaveBy() As Object, ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' Five arguments are sent, with ObjectXML between the credentials and FieldToSaveBy. The
        ' object travels as an XML string that this method passes on without parsing or checking
        ' it.
        Dim results() As Object = Me.Invoke("Objects_Save", New Object() {Username, Password, ObjectXML, FieldToSaveBy, ObjectType})
        ' Unwrapped like the retrieval reply: element 0 is cast to an object array, and Nothing
        ' passes through.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Function BeginObjects_Save(ByVal Username As String, ByVal Password As String, ByVal ObjectXML As String, ByVal FieldToSaveBy() As Object, ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Uses the same five arguments in the same order as Objects_Save. If one list changes
        ' without the other, the async request would be sent in a different shape from the
        ' blocking one.
        Return Me.BeginInvoke("Objects_Save", New Object() {Username, Password, ObjectXML, FieldToSaveBy, ObjectType}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndObjects_Save(ByVal asyncResult As System.IAsyncResult) As Object()
        ' Must receive the IAsyncResult returned by BeginObjects_Save. Any failure from the save
        ' surfaces here as an exception.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The result is cast the same way as the blocking save's, so both styles behave alike when
        ' the reply is Nothing or of the wrong type.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Overloads Sub Objects_SaveAsync(ByVal Username As String, ByVal Password As String, ByVal ObjectXML As String, ByVal FieldToSaveBy() As Object, ByVal ObjectType As TheObjectType)
        ' Forwards with Nothing as userState, like the other single-state overloads in this class.
        Me.Objects_SaveAsync(Username, Password, ObjectXML, FieldToSaveBy, ObjectType, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Objects_SaveAsync(ByVal Username As String, ByVal Password As String, ByVal ObjectXML As String, ByVal FieldToSaveBy() As Object, ByVal ObjectType As TheObjectType, ByVal userState As Object)
        ' Save keeps its own lazily created completion delegate, separate from the retrieve one,
        ' so each operation's completions reach only its own event.
        If (Me.Objects_SaveOperationCompleted Is Nothing) Then
            Me.Objects_SaveOperationCompleted = AddressOf Me.OnObjects_SaveOperationCompleted
        End If
        ' The argument array here must stay in step with the ones in Objects_Save and
        ' BeginObjects_Save.
        Me.InvokeAsync("Objects_Save", New Object() {Username, Password, ObjectXML, FieldToSaveBy, ObjectType}, Me.Objects_SaveOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises Objects_SaveCompleted in the same way the retrieve handler raises its event, on the
    ''' context captured by Objects_SaveAsync.
    ''' </summary>
    Private Sub OnObjects_SaveOperationCompleted(ByVal arg As Object)
        ' Skips building event arguments when nothing is subscribed to Objects_SaveCompleted.
        If (Not (Me.Objects_SaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes the failure, cancellation flag and caller state through unchanged, so a
            ' failed save still raises the event with Error set.
            RaiseEvent Objects_SaveCompleted(Me, New Objects_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server#Objects_Create", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server")> _
  Public Function Objects_Create(ByVal Username As String, ByVal Password As String, ByVal ObjectXML As String, ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' Sends four arguments and, unlike Objects_Save, no key array: the server receives only
        ' the credentials, the XML and the type.
        Dim results() As Object = Me.Invoke("Objects_Create", New Object() {Username, Password, ObjectXML, ObjectType})
        ' Element 0 is cast to an object array. A reply of any other type throws
        ' InvalidCastException here.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Function BeginObjects_Create(ByVal Username As String, ByVal Password As String, ByVal ObjectXML As String, ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same four arguments in the same order as Objects_Create, so the blocking and split calls
        ' send identical requests.
        Return Me.BeginInvoke("Objects_Create", New Object() {Username, Password, ObjectXML, ObjectType}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndObjects_Create(ByVal asyncResult As System.IAsyncResult) As Object()
        ' Collects the reply for the IAsyncResult from BeginObjects_Create and rethrows any
        ' failure from the create.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Overloads Sub Objects_CreateAsync(ByVal Username As String, ByVal Password As String, ByVal ObjectXML As String, ByVal ObjectType As TheObjectType)
        ' A Completed handler will see Nothing as UserState for calls started through this
        ' overload.
        Me.Objects_CreateAsync(Username, Password, ObjectXML, ObjectType, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Objects_CreateAsync(ByVal Username As String, ByVal Password As String, ByVal ObjectXML As String, ByVal ObjectType As TheObjectType, ByVal userState As Object)
        ' Create's completion delegate is built once and then shared by every later
        ' Objects_CreateAsync call on this proxy.
        If (Me.Objects_CreateOperationCompleted Is Nothing) Then
            Me.Objects_CreateOperationCompleted = AddressOf Me.OnObjects_CreateOperationCompleted
        End If
        ' Returns before the server answers. The outcome arrives only through
        ' Objects_CreateCompleted.
        Me.InvokeAsync("Objects_Create", New Object() {Username, Password, ObjectXML, ObjectType}, Me.Objects_CreateOperationCompleted, userState)
    End Sub

    Private Sub OnObjects_CreateOperationCompleted(ByVal arg As Object)
        ' No event arguments are built when no handler is attached to Objects_CreateCompleted.
        If (Not (Me.Objects_CreateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error, Cancelled and UserState are carried over as they are. Handlers should check
            ' Error before reading the created data.
            RaiseEvent Objects_CreateCompleted(Me, New Objects_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server#Objects_RetrieveCollectionArray", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server")> _
    Public Function Objects_RetrieveCollectionArray(ByVal FieldColumnNames() As String, ByVal FieldToFilterBy() As Object, ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' No username or password is sent for this operation. The arguments are the column names,
        ' the filter values and the type, in that order.
        Dim results() As Object = Me.Invoke("Objects_RetrieveCollectionArray", New Object() {FieldColumnNames, FieldToFilterBy, ObjectType})
        ' The reply's first element is cast to an object array. A Nothing element passes through
        ' as Nothing.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Function BeginObjects_RetrieveCollectionArray(ByVal FieldColumnNames() As String, ByVal FieldToFilterBy() As Object, ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same three-argument request. The returned IAsyncResult must be given to
        ' EndObjects_RetrieveCollectionArray.
        Return Me.BeginInvoke("Objects_RetrieveCollectionArray", New Object() {FieldColumnNames, FieldToFilterBy, ObjectType}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndObjects_RetrieveCollectionArray(ByVal asyncResult As System.IAsyncResult) As Object()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Same cast as the blocking form, so both styles yield the same array for the same reply.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Overloads Sub Objects_RetrieveCollectionArrayAsync(ByVal FieldColumnNames() As String, ByVal FieldToFilterBy() As Object, ByVal ObjectType As TheObjectType)
        ' Forwards with Nothing as userState, like the other parameterless-state overloads.
        Me.Objects_RetrieveCollectionArrayAsync(FieldColumnNames, FieldToFilterBy, ObjectType, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Objects_RetrieveCollectionArrayAsync(ByVal FieldColumnNames() As String, ByVal FieldToFilterBy() As Object, ByVal ObjectType As TheObjectType, ByVal userState As Object)
        ' Lazily creates the completion delegate for this operation and caches it for later calls.
        If (Me.Objects_RetrieveCollectionArrayOperationCompleted Is Nothing) Then
            Me.Objects_RetrieveCollectionArrayOperationCompleted = AddressOf Me.OnObjects_RetrieveCollectionArrayOperationCompleted
        End If
        ' Completion is posted back to the synchronization context captured at this call.
        Me.InvokeAsync("Objects_RetrieveCollectionArray", New Object() {FieldColumnNames, FieldToFilterBy, ObjectType}, Me.Objects_RetrieveCollectionArrayOperationCompleted, userState)
    End Sub

    Private Sub OnObjects_RetrieveCollectionArrayOperationCompleted(ByVal arg As Object)
        ' Skips the event when no handler is attached to Objects_RetrieveCollectionArrayCompleted.
        If (Not (Me.Objects_RetrieveCollectionArrayCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Copies the reply, error, cancellation flag and caller state into the typed event
            ' arguments unchanged.
            RaiseEvent Objects_RetrieveCollectionArrayCompleted(Me, New Objects_RetrieveCollectionArrayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server#Objects_RetrieveCollectionArray1", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server")> _
    Public Function Objects_RetrieveCollectionArray1(ByVal FieldColumnNames() As String, ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' Differs from Objects_RetrieveCollectionArray only by leaving out the filter array. The
        ' numeric suffix keeps the two method names distinct, and Invoke relies on that name to
        ' pick the matching SOAP action.
        Dim results() As Object = Me.Invoke("Objects_RetrieveCollectionArray1", New Object() {FieldColumnNames, ObjectType})
        ' Element 0 is cast to an object array, as in the filtered variant.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Function BeginObjects_RetrieveCollectionArray1(ByVal FieldColumnNames() As String, ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Sends only the column names and the type. Keep this list in step with
        ' Objects_RetrieveCollectionArray1.
        Return Me.BeginInvoke("Objects_RetrieveCollectionArray1", New Object() {FieldColumnNames, ObjectType}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndObjects_RetrieveCollectionArray1(ByVal asyncResult As System.IAsyncResult) As Object()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unwraps the same way as the blocking form.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Overloads Sub Objects_RetrieveCollectionArray1Async(ByVal FieldColumnNames() As String, ByVal ObjectType As TheObjectType)
        ' Forwards with Nothing as userState.
        Me.Objects_RetrieveCollectionArray1Async(FieldColumnNames, ObjectType, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Objects_RetrieveCollectionArray1Async(ByVal FieldColumnNames() As String, ByVal ObjectType As TheObjectType, ByVal userState As Object)
        ' This variant has its own cached completion delegate, distinct from the filtered
        ' variant's, so the two raise separate events.
        If (Me.Objects_RetrieveCollectionArray1OperationCompleted Is Nothing) Then
            Me.Objects_RetrieveCollectionArray1OperationCompleted = AddressOf Me.OnObjects_RetrieveCollectionArray1OperationCompleted
        End If
        ' Starts the unfiltered request. The outcome arrives through
        ' Objects_RetrieveCollectionArray1Completed.
        Me.InvokeAsync("Objects_RetrieveCollectionArray1", New Object() {FieldColumnNames, ObjectType}, Me.Objects_RetrieveCollectionArray1OperationCompleted, userState)
    End Sub

    Private Sub OnObjects_RetrieveCollectionArray1OperationCompleted(ByVal arg As Object)
        ' Does nothing when no handler is attached to the event.
        If (Not (Me.Objects_RetrieveCollectionArray1CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The reply, error, cancellation flag and caller state are passed on unchanged.
            RaiseEvent Objects_RetrieveCollectionArray1Completed(Me, New Objects_RetrieveCollectionArray1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server#Objects_RetrieveCallLogCollection", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server")> _
Public Function Objects_RetrieveCallLogCollection(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' ParentIdentifiers is an Integer array, not an object array, and is sent whole as one
        ' argument. An empty array is still sent as a request, and what comes back then is up to
        ' the server.
        Dim results() As Object = Me.Invoke("Objects_RetrieveCallLogCollection", New Object() {Username, Password, ParentIdentifiers, ObjectType})
        ' Element 0 is cast to an object array. A Nothing element passes through as Nothing.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Function BeginObjects_RetrieveCallLogCollection(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same four arguments in the same order as Objects_RetrieveCallLogCollection.
        Return Me.BeginInvoke("Objects_RetrieveCallLogCollection", New Object() {Username, Password, ParentIdentifiers, ObjectType}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndObjects_RetrieveCallLogCollection(ByVal asyncResult As System.IAsyncResult) As Object()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Returns the reply in the same shape as the blocking form.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Overloads Sub Objects_RetrieveCallLogCollectionAsync(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType)
        ' Forwards with Nothing as userState, so concurrent call-log requests cannot be told apart
        ' in the event.
        Me.Objects_RetrieveCallLogCollectionAsync(Username, Password, ParentIdentifiers, ObjectType, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Objects_RetrieveCallLogCollectionAsync(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType, ByVal userState As Object)
        ' Builds and caches the call-log completion delegate on first use.
        If (Me.Objects_RetrieveCallLogCollectionOperationCompleted Is Nothing) Then
            Me.Objects_RetrieveCallLogCollectionOperationCompleted = AddressOf Me.OnObjects_RetrieveCallLogCollectionOperationCompleted
        End If
        ' Returns immediately. The result arrives through
        ' Objects_RetrieveCallLogCollectionCompleted.
        Me.InvokeAsync("Objects_RetrieveCallLogCollection", New Object() {Username, Password, ParentIdentifiers, ObjectType}, Me.Objects_RetrieveCallLogCollectionOperationCompleted, userState)
    End Sub

    Private Sub OnObjects_RetrieveCallLogCollectionOperationCompleted(ByVal arg As Object)
        ' Skips building arguments when the event has no subscribers.
        If (Not (Me.Objects_RetrieveCallLogCollectionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Failure and cancellation travel in the event arguments, not as exceptions.
            RaiseEvent Objects_RetrieveCallLogCollectionCompleted(Me, New Objects_RetrieveCallLogCollectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server#Objects_RetrieveSubNoteCollection", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server")> _
    Public Function Objects_RetrieveSubNoteCollection(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' Has the same parameter shape as the call-log operation. Only the method name, and with
        ' it the SOAP action, differs, so the name string is what routes the request.
        Dim results() As Object = Me.Invoke("Objects_RetrieveSubNoteCollection", New Object() {Username, Password, ParentIdentifiers, ObjectType})
        ' Same unwrapping as the call-log reply.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Function BeginObjects_RetrieveSubNoteCollection(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The name string must stay "Objects_RetrieveSubNoteCollection". Reusing the call-log name
        ' would send this request to the other operation.
        Return Me.BeginInvoke("Objects_RetrieveSubNoteCollection", New Object() {Username, Password, ParentIdentifiers, ObjectType}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndObjects_RetrieveSubNoteCollection(ByVal asyncResult As System.IAsyncResult) As Object()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unwraps the reply of the request begun by BeginObjects_RetrieveSubNoteCollection.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Overloads Sub Objects_RetrieveSubNoteCollectionAsync(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType)
        ' Forwards with Nothing as userState.
        Me.Objects_RetrieveSubNoteCollectionAsync(Username, Password, ParentIdentifiers, ObjectType, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Objects_RetrieveSubNoteCollectionAsync(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType, ByVal userState As Object)
        ' This operation's own cached completion delegate, created on first use.
        If (Me.Objects_RetrieveSubNoteCollectionOperationCompleted Is Nothing) Then
            Me.Objects_RetrieveSubNoteCollectionOperationCompleted = AddressOf Me.OnObjects_RetrieveSubNoteCollectionOperationCompleted
        End If
        ' Returns before the reply arrives. The outcome comes through
        ' Objects_RetrieveSubNoteCollectionCompleted.
        Me.InvokeAsync("Objects_RetrieveSubNoteCollection", New Object() {Username, Password, ParentIdentifiers, ObjectType}, Me.Objects_RetrieveSubNoteCollectionOperationCompleted, userState)
    End Sub

    Private Sub OnObjects_RetrieveSubNoteCollectionOperationCompleted(ByVal arg As Object)
        ' No event is raised while nothing is subscribed.
        If (Not (Me.Objects_RetrieveSubNoteCollectionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results and error state are copied through unchanged.
            RaiseEvent Objects_RetrieveSubNoteCollectionCompleted(Me, New Objects_RetrieveSubNoteCollectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server#Objects_Exist", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server")> _
    Public Function Objects_Exist(ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
        ' No credentials are sent here. Only the key values and the type go to the server.
        Dim results() As Object = Me.Invoke("Objects_Exist", New Object() {FieldToFindBy, ObjectType})
        ' The reply is converted to Boolean. CType turns a Nothing element into False, so a
        ' missing value reads as not existing instead of throwing.
        Return CType(results(0), Boolean)
    End Function

    '''<remarks/>
    Public Function BeginObjects_Exist(ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same two-argument existence check without blocking.
        Return Me.BeginInvoke("Objects_Exist", New Object() {FieldToFindBy, ObjectType}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndObjects_Exist(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Uses the same Boolean conversion as the blocking form, so a Nothing reply also gives
        ' False here.
        Return CType(results(0), Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub Objects_ExistAsync(ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType)
        ' Forwards with Nothing as userState.
        Me.Objects_ExistAsync(FieldToFindBy, ObjectType, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Objects_ExistAsync(ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal userState As Object)
        ' Lazily creates and caches the existence-check completion delegate.
        If (Me.Objects_ExistOperationCompleted Is Nothing) Then
            Me.Objects_ExistOperationCompleted = AddressOf Me.OnObjects_ExistOperationCompleted
        End If
        ' The Boolean answer arrives later through Objects_ExistCompleted.
        Me.InvokeAsync("Objects_Exist", New Object() {FieldToFindBy, ObjectType}, Me.Objects_ExistOperationCompleted, userState)
    End Sub

    Private Sub OnObjects_ExistOperationCompleted(ByVal arg As Object)
        ' Skips the event when no handler is attached.
        If (Not (Me.Objects_ExistCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A failed check still raises the event, with Error set and no usable answer.
            RaiseEvent Objects_ExistCompleted(Me, New Objects_ExistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server#Objects_RetrieveObject_CaseInSensitive", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro" & _
        " Server")> _
Public Function Objects_RetrieveObject_CaseInSensitive(ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
        ' Sends only the key values and the type, with no credentials.
        Dim results() As Object = Me.Invoke("Objects_RetrieveObject_CaseInSensitive", New Object() {FieldToFindBy, ObjectType})
        ' Unlike the other operations, the reply is returned without a cast. The caller gets
        ' whatever single object the SOAP deserializer produced, or Nothing, and must cast it.
        Return results(0)
    End Function

    '''<remarks/>
    Public Function BeginObjects_RetrieveObject_CaseInSensitive(ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same two arguments in the same order as the blocking form.
        Return Me.BeginInvoke("Objects_RetrieveObject_CaseInSensitive", New Object() {FieldToFindBy, ObjectType}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndObjects_RetrieveObject_CaseInSensitive(ByVal asyncResult As System.IAsyncResult) As Object
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Also returned uncast, matching the blocking form.
        Return results(0)
    End Function

    '''<remarks/>
    Public Overloads Sub Objects_RetrieveObject_CaseInSensitiveAsync(ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType)
        ' Forwards with Nothing as userState.
        Me.Objects_RetrieveObject_CaseInSensitiveAsync(FieldToFindBy, ObjectType, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Objects_RetrieveObject_CaseInSensitiveAsync(ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal userState As Object)
        ' Caches this operation's completion delegate on first use.
        If (Me.Objects_RetrieveObject_CaseInSensitiveOperationCompleted Is Nothing) Then
            Me.Objects_RetrieveObject_CaseInSensitiveOperationCompleted = AddressOf Me.OnObjects_RetrieveObject_CaseInSensitiveOperationCompleted
        End If
        ' Completion is posted to the synchronization context captured at this call.
        Me.InvokeAsync("Objects_RetrieveObject_CaseInSensitive", New Object() {FieldToFindBy, ObjectType}, Me.Objects_RetrieveObject_CaseInSensitiveOperationCompleted, userState)
    End Sub

    Private Sub OnObjects_RetrieveObject_CaseInSensitiveOperationCompleted(ByVal arg As Object)
        ' Does nothing when no handler is attached to the event.
        If (Not (Me.Objects_RetrieveObject_CaseInSensitiveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The untyped reply, error, cancellation flag and caller state are handed to the typed
            ' event arguments unchanged.
            RaiseEvent Objects_RetrieveObject_CaseInSensitiveCompleted(Me, New Objects_RetrieveObject_CaseInSensitiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

End Class
End Namespace
