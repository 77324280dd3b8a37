' Client-side proxy calls that send SOAP RPC requests to a remote server component to reorder work
' orders, upload and fetch attachment data, and check or look up users. Most operations come in
' three forms: a blocking call that sends the request through Invoke and casts the first element
' of the reply array, a Begin/End pair for the IAsyncResult pattern, and two Async overloads that
' use InvokeAsync and report back through a Completed event. Every form of one operation passes
' the same operation-name string and the same ordered argument array. The Async form creates its
' completion callback only once and keeps it in a per-operation field that later calls reuse.
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DranoTro.Components.Services.Server

    Partial Public Class ServerComponentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

#Region " Attachment Methods "

#Region " WorkOrder_MoveUp "

        '''<remarks/>
        <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#WorkOrder_MoveUp", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")> _
        Public Function WorkOrder_MoveUp(ByVal Identifier As Integer) As <SoapElementAttribute("return")> Boolean
            ' Invoke finds the SOAP metadata by this string, which must match the name of the
            ' method carrying SoapRpcMethodAttribute, so renaming the function without the string
            ' breaks the call. The array is serialized by position, so its order must follow the
            ' parameter list. The call blocks until the reply arrives and throws on a server
            ' fault.
            Dim results() As Object = Me.Invoke("WorkOrder_MoveUp", New Object() {Identifier})
            ' results(0) holds the return element. If that element deserializes to Nothing, CType
            ' gives False instead of throwing, so a False here cannot be told apart from an empty
            ' reply.
            Return CType(results(0), Boolean)
        End Function

        '''<remarks/>
        Public Function BeginWorkOrder_MoveUp(ByVal Identifier As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The callback runs when the reply arrives,
            ' and asyncState is handed back through the returned IAsyncResult, which the caller
            ' must later pass to EndWorkOrder_MoveUp to get the value.
            Return Me.BeginInvoke("WorkOrder_MoveUp", New Object() {Identifier}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndWorkOrder_MoveUp(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke waits if the request has not finished yet. Failures from the exchange
            ' surface here, not in the Begin call, so any error handling belongs around this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same conversion as the blocking form, so both styles give the same Boolean
            ' for the same reply.
            Return CType(results(0), Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub WorkOrder_MoveUpAsync(ByVal Identifier As Integer)
            ' Passes Nothing as userState, so the Completed handler sees a Nothing UserState and
            ' cannot tell this call apart from other stateless ones.
            Me.WorkOrder_MoveUpAsync(Identifier, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub WorkOrder_MoveUpAsync(ByVal Identifier As Integer, ByVal userState As Object)
            ' The delegate is created on the first call and then kept, so repeated calls reuse one
            ' callback instance instead of allocating a new one each time.
            If (Me.WorkOrder_MoveUpOperationCompleted Is Nothing) Then
                Me.WorkOrder_MoveUpOperationCompleted = AddressOf Me.OnWorkOrder_MoveUpOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply or an error arrives, the cached callback
            ' runs with InvokeCompletedEventArgs. userState travels with the call and is also the
            ' value CancelAsync takes to cancel it.
            Me.InvokeAsync("WorkOrder_MoveUp", New Object() {Identifier}, Me.WorkOrder_MoveUpOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Bridges the untyped completion from InvokeAsync to the typed WorkOrder_MoveUpCompleted
        ''' event, so handlers get a dedicated args type rather than a bare object.
        ''' </summary>
        Private Sub OnWorkOrder_MoveUpOperationCompleted(ByVal arg As Object)
            ' WorkOrder_MoveUpCompletedEvent is the backing delegate Visual Basic generates for
            ' the event. When no handler is attached, the result is dropped without notice, and so
            ' is any error.
            If (Not (Me.WorkOrder_MoveUpCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds
                ' for every completion it issues.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array, Error, Cancelled and UserState are passed on unchanged. A
                ' handler should check Error and Cancelled before reading a result.
                RaiseEvent WorkOrder_MoveUpCompleted(Me, New WorkOrder_MoveUpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

#End Region

#Region " WorkOrder_MoveDown "

        '''<remarks/>
        <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#WorkOrder_MoveDown", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")> _
        Public Function WorkOrder_MoveDown(ByVal Identifier As Integer) As <SoapElementAttribute("return")> Boolean
            ' Mirrors WorkOrder_MoveUp in every step; only the operation name differs, and this
            ' string must stay equal to the function name.
            Dim results() As Object = Me.Invoke("WorkOrder_MoveDown", New Object() {Identifier})
            ' A Nothing reply converts to False here too, the same as a refused move would look.
            Return CType(results(0), Boolean)
        End Function

        '''<remarks/>
        Public Function BeginWorkOrder_MoveDown(ByVal Identifier As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Any state the caller needs in its callback goes in asyncState, because nothing else
            ' links the callback to this request.
            Return Me.BeginInvoke("WorkOrder_MoveDown", New Object() {Identifier}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndWorkOrder_MoveDown(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Must receive the IAsyncResult returned by BeginWorkOrder_MoveDown for this proxy,
            ' since EndInvoke reads the reply from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub WorkOrder_MoveDownAsync(ByVal Identifier As Integer)
            ' Delegates to the overload below with no user state, so cancelling this call by state
            ' is not possible.
            Me.WorkOrder_MoveDownAsync(Identifier, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub WorkOrder_MoveDownAsync(ByVal Identifier As Integer, ByVal userState As Object)
            ' Lazily fills the MoveDown callback field, which is separate from the MoveUp one, so
            ' the two operations raise their own events.
            If (Me.WorkOrder_MoveDownOperationCompleted Is Nothing) Then
                Me.WorkOrder_MoveDownOperationCompleted = AddressOf Me.OnWorkOrder_MoveDownOperationCompleted
            End If
            ' The completion is routed to OnWorkOrder_MoveDownOperationCompleted, which raises
            ' WorkOrder_MoveDownCompleted.
            Me.InvokeAsync("WorkOrder_MoveDown", New Object() {Identifier}, Me.WorkOrder_MoveDownOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once per finished MoveDown request, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnWorkOrder_MoveDownOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a subscriber, so a failed request issued through the Async
            ' form goes unnoticed unless a handler is attached.
            If (Not (Me.WorkOrder_MoveDownCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the InvokeCompletedEventArgs fields in the operation's own args type, in
                ' the same order the other operations use.
                RaiseEvent WorkOrder_MoveDownCompleted(Me, New WorkOrder_MoveDownCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

#End Region

#Region " Attachment_Upload "

        '''<remarks/>
        <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Attachment_Upload", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")> _
        Public Function Attachment_Upload(ByVal AttachmentXML As String) As <SoapElementAttribute("return")> Object()
            ' AttachmentXML is sent as one string parameter. The proxy does not parse or check it,
            ' so malformed XML is only noticed, if at all, by the server.
            Dim results() As Object = Me.Invoke("Attachment_Upload", New Object() {AttachmentXML})
            ' The return element is cast to an Object array. A reply of another shape makes CType
            ' throw InvalidCastException here, while a Nothing reply comes back as Nothing, so
            ' callers need a null check.
            Return CType(results(0), Object())
        End Function

        '''<remarks/>
        Public Function BeginAttachment_Upload(ByVal AttachmentXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as Attachment_Upload, but the thread is not held while the attachment
            ' XML is sent.
            Return Me.BeginInvoke("Attachment_Upload", New Object() {AttachmentXML}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndAttachment_Upload(ByVal asyncResult As System.IAsyncResult) As Object()
            ' Performs the same Object array cast as the blocking form, so a mismatched reply
            ' throws here instead of inside the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Object())
        End Function

        '''<remarks/>
        Public Overloads Sub Attachment_UploadAsync(ByVal AttachmentXML As String)
            ' Passes Nothing as userState, which leaves no key for telling concurrent uploads
            ' apart in the handler.
            Me.Attachment_UploadAsync(AttachmentXML, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Attachment_UploadAsync(ByVal AttachmentXML As String, ByVal userState As Object)
            ' Only the first Async upload creates the callback, and every later upload reuses it.
            If (Me.Attachment_UploadOperationCompleted Is Nothing) Then
                Me.Attachment_UploadOperationCompleted = AddressOf Me.OnAttachment_UploadOperationCompleted
            End If
            ' Returns before the upload finishes, and the XML string is already captured in the
            ' argument array at this point.
            Me.InvokeAsync("Attachment_Upload", New Object() {AttachmentXML}, Me.Attachment_UploadOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the untyped upload completion into the Attachment_UploadCompleted event.
        ''' </summary>
        Private Sub OnAttachment_UploadOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the upload's outcome, and any server error, is not seen by
            ' anyone.
            If (Not (Me.Attachment_UploadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets the raw Results array and must take the first element as the
                ' upload's return value.
                RaiseEvent Attachment_UploadCompleted(Me, New Attachment_UploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

#End Region

#Region " Attachment_GetFile "

        '''<remarks/>
        <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Attachment_GetFile", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")> _
        Public Function Attachment_GetFile(ByVal AttachmentGUID As String) As <SoapElementAttribute("return")> Byte()
            ' Offered only as a blocking call. The GUID string is passed as given, with no format
            ' check on this side before the request is sent.
            Dim results() As Object = Me.Invoke("Attachment_GetFile", New Object() {AttachmentGUID})
            ' The file arrives as a byte array. A Nothing reply passes through as Nothing, so an
            ' empty result needs a null check rather than a length check.
            Return CType(results(0), Byte())
        End Function

#End Region

#Region " Attachment_RetrieveData "

        '''<remarks/>
        <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Attachment_RetrieveData", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")> _
        Public Function Attachment_RetrieveData(ByVal AttachmentXML As String) As <SoapElementAttribute("return")> Byte()
            ' Takes an XML string rather than a GUID, unlike Attachment_GetFile, though both
            ' return raw bytes.
            Dim results() As Object = Me.Invoke("Attachment_RetrieveData", New Object() {AttachmentXML})
            ' A Nothing reply stays Nothing, and a non-byte reply makes this cast throw.
            Return CType(results(0), Byte())
        End Function

        '''<remarks/>
        Public Function BeginAttachment_RetrieveData(ByVal AttachmentXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the data retrieval without blocking, which keeps the caller free while a
            ' large byte array downloads.
            Return Me.BeginInvoke("Attachment_RetrieveData", New Object() {AttachmentXML}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndAttachment_RetrieveData(ByVal asyncResult As System.IAsyncResult) As Byte()
            ' Rethrows any failure of the retrieval, and otherwise returns the same byte array the
            ' blocking form would.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Byte())
        End Function

        '''<remarks/>
        Public Overloads Sub Attachment_RetrieveDataAsync(ByVal AttachmentXML As String)
            ' Uses a Nothing user state, so only one such call can be told apart in the handler at
            ' a time.
            Me.Attachment_RetrieveDataAsync(AttachmentXML, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Attachment_RetrieveDataAsync(ByVal AttachmentXML As String, ByVal userState As Object)
            ' Creates the retrieval callback once, and later calls reuse the stored delegate.
            If (Me.Attachment_RetrieveDataOperationCompleted Is Nothing) Then
                Me.Attachment_RetrieveDataOperationCompleted = AddressOf Me.OnAttachment_RetrieveDataOperationCompleted
            End If
            ' The completion goes to OnAttachment_RetrieveDataOperationCompleted with the caller's
            ' userState attached.
            Me.InvokeAsync("Attachment_RetrieveData", New Object() {AttachmentXML}, Me.Attachment_RetrieveDataOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the untyped completion into the Attachment_RetrieveDataCompleted event.
        ''' </summary>
        Private Sub OnAttachment_RetrieveDataOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached, so the downloaded bytes are discarded.
            If (Not (Me.Attachment_RetrieveDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The bytes are inside the Results array, and the handler must check Error first,
                ' because Results carries no data when the request failed.
                RaiseEvent Attachment_RetrieveDataCompleted(Me, New Attachment_RetrieveDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

#End Region

#End Region

#Region " User Methods "

#Region " User_Authenticate "

        '''<remarks/>
        <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#User_Authenticate", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")> _
        Public Function User_Authenticate(ByVal Username As String, ByVal Password As String) As <SoapElementAttribute("return")> Boolean
            ' Username and Password go as two positional parameters in this order. Swapping them
            ' in the array would still compile but would send each value in the other's place.
            Dim results() As Object = Me.Invoke("User_Authenticate", New Object() {Username, Password})
            ' A Nothing reply becomes False, which a caller would read the same way as a rejected
            ' login.
            Return CType(results(0), Boolean)
        End Function

        '''<remarks/>
        Public Function BeginUser_Authenticate(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the credentials without blocking, and they are kept in the argument array
            ' until the request is sent.
            Return Me.BeginInvoke("User_Authenticate", New Object() {Username, Password}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndUser_Authenticate(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows network or server failures, so a thrown exception and a False result mean
            ' different things to the caller.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub User_AuthenticateAsync(ByVal Username As String, ByVal Password As String)
            ' Passes Nothing as userState to the three-argument overload.
            Me.User_AuthenticateAsync(Username, Password, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub User_AuthenticateAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            ' Lazily creates and keeps the authentication callback.
            If (Me.User_AuthenticateOperationCompleted Is Nothing) Then
                Me.User_AuthenticateOperationCompleted = AddressOf Me.OnUser_AuthenticateOperationCompleted
            End If
            ' Starts the request and returns at once, and the result arrives only through
            ' User_AuthenticateCompleted.
            Me.InvokeAsync("User_Authenticate", New Object() {Username, Password}, Me.User_AuthenticateOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises User_AuthenticateCompleted from the raw completion data.
        ''' </summary>
        Private Sub OnUser_AuthenticateOperationCompleted(ByVal arg As Object)
            ' An unsubscribed event means the authentication result is lost.
            If (Not (Me.User_AuthenticateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the completion fields into the typed args, and the Boolean sits in the
                ' first element of Results.
                RaiseEvent User_AuthenticateCompleted(Me, New User_AuthenticateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

#End Region

#Region " User_IsAuthenticated "

        '''<remarks/>
        <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#User_IsAuthenticated", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")> _
        Public Function User_IsAuthenticated(ByVal UserName As String, ByVal Password As String) As <SoapElementAttribute("return")> Boolean
            ' Has the same argument shape as User_Authenticate but is a separate remote operation,
            ' and this string alone decides which one the server runs.
            Dim results() As Object = Me.Invoke("User_IsAuthenticated", New Object() {UserName, Password})
            ' A Nothing reply gives False, the same as with User_Authenticate.
            Return CType(results(0), Boolean)
        End Function

        '''<remarks/>
        Public Function BeginUser_IsAuthenticated(ByVal UserName As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the check without blocking, and the caller's callback receives asyncState
            ' back.
            Return Me.BeginInvoke("User_IsAuthenticated", New Object() {UserName, Password}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndUser_IsAuthenticated(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Must receive the IAsyncResult from BeginUser_IsAuthenticated.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub User_IsAuthenticatedAsync(ByVal UserName As String, ByVal Password As String)
            ' Forwards the credentials with no user state.
            Me.User_IsAuthenticatedAsync(UserName, Password, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub User_IsAuthenticatedAsync(ByVal UserName As String, ByVal Password As String, ByVal userState As Object)
            ' The callback field for this operation is separate from the one for
            ' User_Authenticate.
            If (Me.User_IsAuthenticatedOperationCompleted Is Nothing) Then
                Me.User_IsAuthenticatedOperationCompleted = AddressOf Me.OnUser_IsAuthenticatedOperationCompleted
            End If
            ' Issues the check and returns, and the answer arrives through
            ' User_IsAuthenticatedCompleted.
            Me.InvokeAsync("User_IsAuthenticated", New Object() {UserName, Password}, Me.User_IsAuthenticatedOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Maps the raw completion onto User_IsAuthenticatedCompleted.
        ''' </summary>
        Private Sub OnUser_IsAuthenticatedOperationCompleted(ByVal arg As Object)
            ' No event is raised without a handler.
            If (Not (Me.User_IsAuthenticatedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState on in the standard order.
                RaiseEvent User_IsAuthenticatedCompleted(Me, New User_IsAuthenticatedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

#End Region

#Region " User_GetUserByUsername "

        '''<remarks/>
        <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#User_GetUserByUsername", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")> _
        Public Function User_GetUserByUsername(ByVal Username As String) As <SoapElementAttribute("return")> String
            ' Sends only the username, with no password, and the reply is a single string.
            Dim results() As Object = Me.Invoke("User_GetUserByUsername", New Object() {Username})
            ' CType to String leaves a Nothing reply as Nothing, so a lookup that returns nothing
            ' shows up as Nothing rather than an exception.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginUser_GetUserByUsername(ByVal Username As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lookup without blocking.
            Return Me.BeginInvoke("User_GetUserByUsername", New Object() {Username}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndUser_GetUserByUsername(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the same string the blocking call would, or rethrows the request's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub User_GetUserByUsernameAsync(ByVal Username As String)
            ' Calls the two-argument overload with a Nothing state.
            Me.User_GetUserByUsernameAsync(Username, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub User_GetUserByUsernameAsync(ByVal Username As String, ByVal userState As Object)
            ' Creates the lookup callback once.
            If (Me.User_GetUserByUsernameOperationCompleted Is Nothing) Then
                Me.User_GetUserByUsernameOperationCompleted = AddressOf Me.OnUser_GetUserByUsernameOperationCompleted
            End If
            ' Returns immediately, and the string arrives later in the Completed event's Results.
            Me.InvokeAsync("User_GetUserByUsername", New Object() {Username}, Me.User_GetUserByUsernameOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises User_GetUserByUsernameCompleted when the lookup finishes.
        ''' </summary>
        Private Sub OnUser_GetUserByUsernameOperationCompleted(ByVal arg As Object)
            ' Drops the result when no handler is attached.
            If (Not (Me.User_GetUserByUsernameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw completion data.
                RaiseEvent User_GetUserByUsernameCompleted(Me, New User_GetUserByUsernameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

#End Region

#Region " User_GetUserByLogin "

        '''<remarks/>
        <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#User_GetUserByLogin", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")> _
        Public Function User_GetUserByLogin(ByVal UserName As String, ByVal Password As String) As <SoapElementAttribute("return")> String
            ' Sends the username and password in that order, and unlike User_GetUserByUsername it
            ' takes both credentials.
            Dim results() As Object = Me.Invoke("User_GetUserByLogin", New Object() {UserName, Password})
            ' A Nothing reply stays Nothing.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginUser_GetUserByLogin(ByVal UserName As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the login lookup without blocking.
            Return Me.BeginInvoke("User_GetUserByLogin", New Object() {UserName, Password}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndUser_GetUserByLogin(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows failures and otherwise returns the string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub User_GetUserByLoginAsync(ByVal UserName As String, ByVal Password As String)
            ' Forwards with no user state.
            Me.User_GetUserByLoginAsync(UserName, Password, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub User_GetUserByLoginAsync(ByVal UserName As String, ByVal Password As String, ByVal userState As Object)
            ' Lazily creates the login-lookup callback.
            If (Me.User_GetUserByLoginOperationCompleted Is Nothing) Then
                Me.User_GetUserByLoginOperationCompleted = AddressOf Me.OnUser_GetUserByLoginOperationCompleted
            End If
            ' The result arrives through User_GetUserByLoginCompleted.
            Me.InvokeAsync("User_GetUserByLogin", New Object() {UserName, Password}, Me.User_GetUserByLoginOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Bridges the completion to the typed event.
        ''' </summary>
        Private Sub OnUser_GetUserByLoginOperationCompleted(ByVal arg As Object)
            ' No handler means no notice.
            If (Not (Me.User_GetUserByLoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion fields on unchanged.
                RaiseEvent User_GetUserByLoginCompleted(Me, New User_GetUserByLoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

#End Region

#Region " User_GetUser "

        '''<remarks/>
        <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#User_GetUser", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")> _
        Public Function User_GetUser(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserNameToGet As String, ByVal SessionSecurityRestictions As String) As <SoapElementAttribute("return")> Object
            ' Arguments go in this order: the administrator's name and password, the target
            ' username, then the restriction string. The server reads them by position.
            Dim results() As Object = Me.Invoke("User_GetUser", New Object() {AdministratorUserName, AdministratorPassword, UserNameToGet, SessionSecurityRestictions})
            ' The reply is returned uncast as Object, so the caller must check its runtime type
            ' before use, and no cast error can happen here.
            Return results(0)
        End Function

        '''<remarks/>
        Public Function BeginUser_GetUser(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserNameToGet As String, ByVal SessionSecurityRestictions As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same four-argument request without blocking.
            Return Me.BeginInvoke("User_GetUser", New Object() {AdministratorUserName, AdministratorPassword, UserNameToGet, SessionSecurityRestictions}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndUser_GetUser(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits if needed and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Like the blocking form, it returns the first element without conversion.
            Return results(0)
        End Function

        '''<remarks/>
        Public Overloads Sub User_GetUserAsync(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserNameToGet As String, ByVal SessionSecurityRestictions As String)
            ' Forwards all four arguments with a Nothing state.
            Me.User_GetUserAsync(AdministratorUserName, AdministratorPassword, UserNameToGet, SessionSecurityRestictions, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub User_GetUserAsync(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserNameToGet As String, ByVal SessionSecurityRestictions As String, ByVal userState As Object)
            ' Creates the callback once and reuses it afterwards.
            If (Me.User_GetUserOperationCompleted Is Nothing) Then
                Me.User_GetUserOperationCompleted = AddressOf Me.OnUser_GetUserOperationCompleted
            End If
            ' The argument order must match User_GetUser's parameter list exactly.
            Me.InvokeAsync("User_GetUser", New Object() {AdministratorUserName, AdministratorPassword, UserNameToGet, SessionSecurityRestictions}, Me.User_GetUserOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises User_GetUserCompleted with the untyped result.
        ''' </summary>
        Private Sub OnUser_GetUserOperationCompleted(ByVal arg As Object)
            ' Skips raising without a subscriber.
            If (Not (Me.User_GetUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Object result sits in the first element of Results.
                RaiseEvent User_GetUserCompleted(Me, New User_GetUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

#End Region

#Region " User_GetUserById "

        '''<remarks/>
        <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#User_GetUserById", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")> _
        Public Function User_GetUserById(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserIdToGet As Integer, ByVal SessionSecurityRestictions As String) As <SoapElementAttribute("return")> Object
            ' The same as User_GetUser except that the target is an Integer id in the third slot.
            Dim results() As Object = Me.Invoke("User_GetUserById", New Object() {AdministratorUserName, AdministratorPassword, UserIdToGet, SessionSecurityRestictions})
            ' Returns the reply uncast, so its type is only known at runtime.
            Return results(0)
        End Function

        '''<remarks/>
        Public Function BeginUser_GetUserById(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserIdToGet As Integer, ByVal SessionSecurityRestictions As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the id lookup without blocking.
            Return Me.BeginInvoke("User_GetUserById", New Object() {AdministratorUserName, AdministratorPassword, UserIdToGet, SessionSecurityRestictions}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndUser_GetUserById(ByVal asyncResult As System.IAsyncResult) As Object
            ' Rethrows request failures.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the first element without conversion.
            Return results(0)
        End Function

        '''<remarks/>
        Public Overloads Sub User_GetUserByIdAsync(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserIdToGet As Integer, ByVal SessionSecurityRestictions As String)
            ' Forwards the arguments with no user state.
            Me.User_GetUserByIdAsync(AdministratorUserName, AdministratorPassword, UserIdToGet, SessionSecurityRestictions, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub User_GetUserByIdAsync(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserIdToGet As Integer, ByVal SessionSecurityRestictions As String, ByVal userState As Object)
            ' Lazily creates the id-lookup callback.
            If (Me.User_GetUserByIdOperationCompleted Is Nothing) Then
                Me.User_GetUserByIdOperationCompleted = AddressOf Me.OnUser_GetUserByIdOperationCompleted
            End If
            ' The result arrives through User_GetUserByIdCompleted.
            Me.InvokeAsync("User_GetUserById", New Object() {AdministratorUserName, AdministratorPassword, UserIdToGet, SessionSecurityRestictions}, Me.User_GetUserByIdOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Bridges the completion to the typed event.
        ''' </summary>
        Private Sub OnUser_GetUserByIdOperationCompleted(ByVal arg As Object)
            ' No event is raised without a handler.
            If (Not (Me.User_GetUserByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results, Error, Cancelled and UserState.
                RaiseEvent User_GetUserByIdCompleted(Me, New User_GetUserByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

#End Region

#Region " User_Edit "

        '''<remarks/>
        <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#User_Edit", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")> _
        Public Function User_Edit(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal SessionSecurityRestrictions As String, ByVal OldUserName As String, ByVal UserXML As String) As <SoapElementAttribute("return")> Integer
            ' Offered only as a blocking call. Here the restriction string comes third, ahead of
            ' OldUserName and UserXML, unlike the lookup methods where it is last, so a mix-up in
            ' order would not be caught by the compiler.
            Dim results() As Object = Me.Invoke("User_Edit", New Object() {AdministratorUsername, AdministratorPassword, SessionSecurityRestrictions, OldUserName, UserXML})
            ' A Nothing reply converts to 0 through CType, and a non-numeric reply throws here.
            Return CType(results(0), Integer)
        End Function

#End Region

#End Region

    End Class

End Namespace
