' Client-side proxy calls for a remote SOAP service's account operations: checking whether an
' account exists, creating, fetching, authenticating, editing an account or a purchase record,
' deleting, validating credentials and emailing a password. Each operation is exposed four ways,
' and all of them go through the inherited SoapHttpClientProtocol machinery: a blocking method
' that calls Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and two ...Async overloads
' that call InvokeAsync and later raise a ...Completed event through a private
' On...OperationCompleted relay. The blocking method carries the SoapDocumentMethod attribute and
' the parameter list. The other three forms reach that metadata by passing the same operation name
' string, so both the string and the argument order must stay matched to the blocking method. A
' delegate field per operation is filled on the first asynchronous call and reused by later calls
' on the same instance.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DranoTro.Components.Services.Central
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Relay for the asynchronous purchase-creation call. InvokeAsync hands back an
        ''' InvokeCompletedEventArgs typed as Object, and this method rewraps its four parts into
        ''' the operation's own event-argument type before raising the public event.
        ''' </summary>
        Private Sub OnAccount_CreatePurchaseOperationCompleted(ByVal arg As Object)
            ' Account_CreatePurchaseCompletedEvent is the backing delegate that VB keeps for the
            ' Account_CreatePurchaseCompleted event. It is Nothing while no handler is attached,
            ' and in that case the finished call's results and any error are dropped without
            ' notice.
            If (Not (Me.Account_CreatePurchaseCompletedEvent) Is Nothing) Then
                ' InvokeAsync supplies an InvokeCompletedEventArgs to this delegate, so the cast
                ' holds for library callbacks. Calling the relay directly with any other object
                ' would throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the deserialized response array, Error holds any transport or SOAP
                ' fault, and Cancelled is set when the call was cancelled. All are forwarded
                ' unchanged, together with the caller's userState, so a handler can match the
                ' event to its request.
                RaiseEvent Account_CreatePurchaseCompleted(Me, New Account_CreatePurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI and the request and response namespaces must match what the server
        ''' expects. Document/literal wrapped style sends each argument as a child element named
        ''' after this method's parameter, inside a wrapper element named for the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_Exists", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_Exists(ByVal Email As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Invoke looks up this method's metadata by the name string and serializes the array
            ' by position against its parameter list. It then posts the request and blocks until
            ' the response arrives. A SOAP fault is thrown as a SoapException; it does not come
            ' back as a False result.
            Dim results() As Object = Me.Invoke("Account_Exists", New Object() {Email, AssemblySecurityKey})
            ' Element 0 of the results array is the operation's return value. Under VB conversion
            ' rules, a Nothing element would become False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the same exchange without blocking. The returned IAsyncResult must later be
        ''' passed to EndAccount_Exists, and callback, when supplied, runs once the response or an
        ''' error arrives.
        ''' </summary>
        Public Function BeginAccount_Exists(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string selects the metadata, not the name of this method. It must stay
            ' "Account_Exists" so the arguments are serialized with the blocking method's element
            ' names.
            Return Me.BeginInvoke("Account_Exists", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BeginAccount_Exists, blocking if the response has not
        ''' arrived yet.
        ''' </summary>
        Public Function EndAccount_Exists(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke rethrows any exception raised during the exchange, so failures surface
            ' here and not inside the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Passing an IAsyncResult from a different operation fails at this conversion. For
            ' example, one from BeginAccount_Get yields a String() in element 0, and converting
            ' that to Boolean throws InvalidCastException.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the event-based call with no user state. The completion event's UserState will
        ''' then be Nothing, so overlapping calls cannot be told apart by it.
        ''' </summary>
        Public Overloads Sub Account_ExistsAsync(ByVal Email As String, ByVal AssemblySecurityKey As String)
            Me.Account_ExistsAsync(Email, AssemblySecurityKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form: returns at once and reports the outcome only through the
        ''' Account_ExistsCompleted event.
        ''' </summary>
        Public Overloads Sub Account_ExistsAsync(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The relay delegate is created on first use and stored, so later calls to this
            ' operation on the same proxy reuse it and do not allocate a new one.
            If (Me.Account_ExistsOperationCompleted Is Nothing) Then
                ' Binding to Me ties the relay to this proxy instance, so the event is raised on
                ' the object the caller subscribed to.
                Me.Account_ExistsOperationCompleted = AddressOf Me.OnAccount_ExistsOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the relay, and with it
            ' the event, runs back on that context when one exists, such as a UI thread. userState
            ' also identifies this call to CancelAsync.
            Me.InvokeAsync("Account_Exists", New Object() {Email, AssemblySecurityKey}, Me.Account_ExistsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the library's untyped completion callback into the Account_ExistsCompleted event
        ''' with a typed argument object.
        ''' </summary>
        Private Sub OnAccount_ExistsOperationCompleted(ByVal arg As Object)
            ' With no subscriber there is no one to notify, so the result is discarded.
            If (Not (Me.Account_ExistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed alongside Results, so a handler can tell a failed
                ' or cancelled call from a completed one.
                RaiseEvent Account_ExistsCompleted(Me, New Account_ExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding settings as the other operations; only the action URI and the wrapper
        ''' element name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_Create", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_Create(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal Password As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Thirteen values are sent in this exact order. Serialization is by position, so
            ' reordering the array without reordering the parameters would, for example, put
            ' City's value into the Address2 element.
            Dim results() As Object = Me.Invoke("Account_Create", New Object() {FirstName, LastName, Email, Password, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey})
            ' The server's Boolean is returned as received, and the proxy attaches no meaning to
            ' False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes Account_Create's parameters with callback and asyncState appended; asyncState
        ''' becomes the AsyncState of the returned IAsyncResult.
        ''' </summary>
        Public Function BeginAccount_Create(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal Password As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must list the same thirteen values in the same order as the blocking method's array,
            ' because both are serialized against that method's parameters.
            Return Me.BeginInvoke("Account_Create", New Object() {FirstName, LastName, Email, Password, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the create request started by BeginAccount_Create finishes, and rethrows
        ''' any failure from it.
        ''' </summary>
        Public Function EndAccount_Create(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Only one return value comes back, so element 0 is the only element read.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload, passing Nothing.
        ''' </summary>
        Public Overloads Sub Account_CreateAsync(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal Password As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String)
            Me.Account_CreateAsync(FirstName, LastName, Email, Password, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts Account_Create without blocking; the outcome arrives through
        ''' Account_CreateCompleted.
        ''' </summary>
        Public Overloads Sub Account_CreateAsync(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal Password As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Each operation has its own delegate field and relay, so completions of different
            ' operations raise separate events.
            If (Me.Account_CreateOperationCompleted Is Nothing) Then
                Me.Account_CreateOperationCompleted = AddressOf Me.OnAccount_CreateOperationCompleted
            End If
            ' The arguments are placed in the array at this point, so reassigning the caller's
            ' variables afterwards does not change the request.
            Me.InvokeAsync("Account_Create", New Object() {FirstName, LastName, Email, Password, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey}, Me.Account_CreateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay for Account_Create completions; it follows the same steps as the other relays.
        ''' </summary>
        Private Sub OnAccount_CreateOperationCompleted(ByVal arg As Object)
            If (Not (Me.Account_CreateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Account_CreateCompletedEventArgs receives the raw results array, and that type
                ' decides how the Boolean is exposed to handlers.
                RaiseEvent Account_CreateCompleted(Me, New Account_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The key parameter here is spelled AssemblySecuritykey with a lowercase k. In wrapped
        ''' style that spelling becomes the XML element name, so renaming the parameter changes what
        ''' the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_Get", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_Get(ByVal Email As String, ByVal AssemblySecuritykey As String) As String()
            ' The array order, Email then the key, must follow the parameter order above.
            Dim results() As Object = Me.Invoke("Account_Get", New Object() {Email, AssemblySecuritykey})
            ' The reply is a flat string array, not a typed record, and the server decides which
            ' field sits at which index. A Nothing element passes through CType as a Nothing
            ' array, not as an empty one.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Non-blocking start of Account_Get; pair it with EndAccount_Get.
        ''' </summary>
        Public Function BeginAccount_Get(ByVal Email As String, ByVal AssemblySecuritykey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same "Account_Get" name string, so the request carries the lowercase-k
            ' element name from the blocking method.
            Return Me.BeginInvoke("Account_Get", New Object() {Email, AssemblySecuritykey}, callback, asyncState)
        End Function
        
        Public Function EndAccount_Get(ByVal asyncResult As System.IAsyncResult) As String()
            ' Rethrows any error from the exchange before the conversion runs.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element 0 to String(); an IAsyncResult from a Boolean operation would throw
            ' InvalidCastException here.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub Account_GetAsync(ByVal Email As String, ByVal AssemblySecuritykey As String)
            ' Forwards with a Nothing user state.
            Me.Account_GetAsync(Email, AssemblySecuritykey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based Account_Get; handlers receive the array through
        ''' Account_GetCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub Account_GetAsync(ByVal Email As String, ByVal AssemblySecuritykey As String, ByVal userState As Object)
            ' Lazy, once-per-instance creation of the relay delegate, as for the other operations.
            If (Me.Account_GetOperationCompleted Is Nothing) Then
                Me.Account_GetOperationCompleted = AddressOf Me.OnAccount_GetOperationCompleted
            End If
            ' Runs on a background request; the completion is marshalled back to the captured
            ' context.
            Me.InvokeAsync("Account_Get", New Object() {Email, AssemblySecuritykey}, Me.Account_GetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay that raises Account_GetCompleted.
        ''' </summary>
        Private Sub OnAccount_GetOperationCompleted(ByVal arg As Object)
            If (Not (Me.Account_GetCompletedEvent) Is Nothing) Then
                ' Unpacks the library's completion arguments so they can be rewrapped in the typed
                ' event arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Account_GetCompleted(Me, New Account_GetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Account_Authenticate takes only a username and a password; unlike the other operations
        ''' in this file, it has no AssemblySecurityKey parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_Authenticate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_Authenticate(ByVal Username As String, ByVal Password As String) As Boolean
            ' The first element is named Username, not Email, because wrapped style names elements
            ' after the parameters.
            Dim results() As Object = Me.Invoke("Account_Authenticate", New Object() {Username, Password})
            ' A fault throws; a completed call yields the server's Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Two arguments plus callback and state; the array must match the blocking method's two
        ''' parameters.
        ''' </summary>
        Public Function BeginAccount_Authenticate(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Account_Authenticate", New Object() {Username, Password}, callback, asyncState)
        End Function
        
        Public Function EndAccount_Authenticate(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any exception from the exchange started by BeginAccount_Authenticate.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub Account_AuthenticateAsync(ByVal Username As String, ByVal Password As String)
            Me.Account_AuthenticateAsync(Username, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based Account_Authenticate; the result reaches subscribers of
        ''' Account_AuthenticateCompleted.
        ''' </summary>
        Public Overloads Sub Account_AuthenticateAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            ' Created once, then reused on every later call on this instance.
            If (Me.Account_AuthenticateOperationCompleted Is Nothing) Then
                Me.Account_AuthenticateOperationCompleted = AddressOf Me.OnAccount_AuthenticateOperationCompleted
            End If
            ' Sends Username and Password in the same order as the blocking method.
            Me.InvokeAsync("Account_Authenticate", New Object() {Username, Password}, Me.Account_AuthenticateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay that raises Account_AuthenticateCompleted.
        ''' </summary>
        Private Sub OnAccount_AuthenticateOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the authentication result is dropped.
            If (Not (Me.Account_AuthenticateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Account_AuthenticateCompleted(Me, New Account_AuthenticateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Account_Edit takes Email first, followed by the editable profile fields. No Password
        ''' value is sent by this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_Edit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_Edit(ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Twelve values in this order; Email leads here, while in Account_Create it comes
            ' third, so the two arrays are not interchangeable.
            Dim results() As Object = Me.Invoke("Account_Edit", New Object() {Email, FirstName, LastName, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey})
            ' Returns the server's Boolean for the edit.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same twelve parameters as Account_Edit, followed by callback and asyncState.
        ''' </summary>
        Public Function BeginAccount_Edit(ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Order must mirror the blocking method's array exactly.
            Return Me.BeginInvoke("Account_Edit", New Object() {Email, FirstName, LastName, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndAccount_Edit(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Blocks until the edit completes, and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub Account_EditAsync(ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String)
            Me.Account_EditAsync(Email, FirstName, LastName, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based Account_Edit, reported through Account_EditCompleted.
        ''' </summary>
        Public Overloads Sub Account_EditAsync(ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The per-operation delegate field is set once and reused afterwards.
            If (Me.Account_EditOperationCompleted Is Nothing) Then
                Me.Account_EditOperationCompleted = AddressOf Me.OnAccount_EditOperationCompleted
            End If
            ' Same twelve-value array as the blocking call, handed to InvokeAsync together with
            ' the relay and userState.
            Me.InvokeAsync("Account_Edit", New Object() {Email, FirstName, LastName, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey}, Me.Account_EditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay that raises Account_EditCompleted.
        ''' </summary>
        Private Sub OnAccount_EditOperationCompleted(ByVal arg As Object)
            If (Not (Me.Account_EditCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync supplying InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Account_EditCompleted(Me, New Account_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ID is the only non-string parameter. Price, PurchaseDate and CreditCardExpiration are
        ''' strings, so their formats are settled between the caller and the server, not by this
        ''' proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_EditPurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_EditPurchase(ByVal ID As Integer, ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal PurchaseDate As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal LicenseKey As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Sixteen values in this order, with ID boxed as an Integer and serialized as an
            ' integer element. Inserting a field means updating all four call forms in step.
            Dim results() As Object = Me.Invoke("Account_EditPurchase", New Object() {ID, Email, LicensePackage, Product, Price, PurchaseDate, CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, LicenseKey, AssemblySecurityKey})
            ' Returns the server's Boolean for the purchase update.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The sixteen purchase parameters, then callback and asyncState.
        ''' </summary>
        Public Function BeginAccount_EditPurchase(ByVal ID As Integer, ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal PurchaseDate As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal LicenseKey As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must keep the same sixteen-value order as the blocking method.
            Return Me.BeginInvoke("Account_EditPurchase", New Object() {ID, Email, LicensePackage, Product, Price, PurchaseDate, CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, LicenseKey, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndAccount_EditPurchase(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any error from the exchange started by BeginAccount_EditPurchase.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub Account_EditPurchaseAsync(ByVal ID As Integer, ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal PurchaseDate As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal LicenseKey As String, ByVal AssemblySecurityKey As String)
            Me.Account_EditPurchaseAsync(ID, Email, LicensePackage, Product, Price, PurchaseDate, CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, LicenseKey, AssemblySecurityKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based Account_EditPurchase, reported through Account_EditPurchaseCompleted.
        ''' </summary>
        Public Overloads Sub Account_EditPurchaseAsync(ByVal ID As Integer, ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal PurchaseDate As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal LicenseKey As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Lazy creation of the relay delegate for this operation.
            If (Me.Account_EditPurchaseOperationCompleted Is Nothing) Then
                Me.Account_EditPurchaseOperationCompleted = AddressOf Me.OnAccount_EditPurchaseOperationCompleted
            End If
            ' The array mirrors the blocking call; a mismatch would send values under the wrong
            ' element names.
            Me.InvokeAsync("Account_EditPurchase", New Object() {ID, Email, LicensePackage, Product, Price, PurchaseDate, CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, LicenseKey, AssemblySecurityKey}, Me.Account_EditPurchaseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay that raises Account_EditPurchaseCompleted.
        ''' </summary>
        Private Sub OnAccount_EditPurchaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.Account_EditPurchaseCompletedEvent) Is Nothing) Then
                ' Recovers the typed completion arguments from the Object parameter.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Account_EditPurchaseCompleted(Me, New Account_EditPurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Account_DeleteAccount identifies the account by Email alone, together with the key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_DeleteAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_DeleteAccount(ByVal Email As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Two values, Email then the key.
            Dim results() As Object = Me.Invoke("Account_DeleteAccount", New Object() {Email, AssemblySecurityKey})
            ' Returns the server's Boolean for the deletion.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the deletion; pair it with EndAccount_DeleteAccount.
        ''' </summary>
        Public Function BeginAccount_DeleteAccount(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Account_DeleteAccount", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndAccount_DeleteAccount(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any failure from the exchange.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub Account_DeleteAccountAsync(ByVal Email As String, ByVal AssemblySecurityKey As String)
            Me.Account_DeleteAccountAsync(Email, AssemblySecurityKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based deletion, reported through Account_DeleteAccountCompleted.
        ''' </summary>
        Public Overloads Sub Account_DeleteAccountAsync(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Created once per instance and then reused.
            If (Me.Account_DeleteAccountOperationCompleted Is Nothing) Then
                Me.Account_DeleteAccountOperationCompleted = AddressOf Me.OnAccount_DeleteAccountOperationCompleted
            End If
            ' Uses the same name string as the blocking method, so the metadata lookup matches.
            Me.InvokeAsync("Account_DeleteAccount", New Object() {Email, AssemblySecurityKey}, Me.Account_DeleteAccountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay that raises Account_DeleteAccountCompleted.
        ''' </summary>
        Private Sub OnAccount_DeleteAccountOperationCompleted(ByVal arg As Object)
            ' Nothing is raised if no handler is attached.
            If (Not (Me.Account_DeleteAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Account_DeleteAccountCompleted(Me, New Account_DeleteAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike Account_Authenticate, this operation takes Email, Password and the key, three
        ''' arguments in all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_ValidateCredentials", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_ValidateCredentials(ByVal Email As String, ByVal Password As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Three values, in the order of the parameter list.
            Dim results() As Object = Me.Invoke("Account_ValidateCredentials", New Object() {Email, Password, AssemblySecurityKey})
            ' Returns the server's Boolean verdict on the credentials.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The three credential parameters, then callback and asyncState.
        ''' </summary>
        Public Function BeginAccount_ValidateCredentials(ByVal Email As String, ByVal Password As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Account_ValidateCredentials", New Object() {Email, Password, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndAccount_ValidateCredentials(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any error raised during the exchange.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub Account_ValidateCredentialsAsync(ByVal Email As String, ByVal Password As String, ByVal AssemblySecurityKey As String)
            Me.Account_ValidateCredentialsAsync(Email, Password, AssemblySecurityKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based validation, reported through Account_ValidateCredentialsCompleted.
        ''' </summary>
        Public Overloads Sub Account_ValidateCredentialsAsync(ByVal Email As String, ByVal Password As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The relay delegate is stored on first use.
            If (Me.Account_ValidateCredentialsOperationCompleted Is Nothing) Then
                Me.Account_ValidateCredentialsOperationCompleted = AddressOf Me.OnAccount_ValidateCredentialsOperationCompleted
            End If
            ' Sends Email, Password and the key in the same order as the blocking method.
            Me.InvokeAsync("Account_ValidateCredentials", New Object() {Email, Password, AssemblySecurityKey}, Me.Account_ValidateCredentialsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay that raises Account_ValidateCredentialsCompleted.
        ''' </summary>
        Private Sub OnAccount_ValidateCredentialsOperationCompleted(ByVal arg As Object)
            If (Not (Me.Account_ValidateCredentialsCompletedEvent) Is Nothing) Then
                ' Unpacks the library's completion arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Account_ValidateCredentialsCompleted(Me, New Account_ValidateCredentialsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Account_EmailPassword sends Email and the key; what the server does with them is decided
        ''' by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_EmailPassword", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_EmailPassword(ByVal Email As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Two values, Email then the key.
            Dim results() As Object = Me.Invoke("Account_EmailPassword", New Object() {Email, AssemblySecurityKey})
            ' Returns the server's Boolean result.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Non-blocking start; pair it with EndAccount_EmailPassword.
        ''' </summary>
        Public Function BeginAccount_EmailPassword(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Account_EmailPassword", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndAccount_EmailPassword(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any failure from the exchange.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub Account_EmailPasswordAsync(ByVal Email As String, ByVal AssemblySecurityKey As String)
            Me.Account_EmailPasswordAsync(Email, AssemblySecurityKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form, reported through Account_EmailPasswordCompleted.
        ''' </summary>
        Public Overloads Sub Account_EmailPasswordAsync(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Created once per proxy instance, like the other relay delegates.
            If (Me.Account_EmailPasswordOperationCompleted Is Nothing) Then
                Me.Account_EmailPasswordOperationCompleted = AddressOf Me.OnAccount_EmailPasswordOperationCompleted
            End If
            ' Uses the "Account_EmailPassword" name so the blocking method's metadata is applied.
            Me.InvokeAsync("Account_EmailPassword", New Object() {Email, AssemblySecurityKey}, Me.Account_EmailPasswordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay that raises Account_EmailPasswordCompleted, the last of this file's completion
        ''' events.
        ''' </summary>
        Private Sub OnAccount_EmailPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.Account_EmailPasswordCompletedEvent) Is Nothing) Then
                ' The typed event arguments are built only when at least one handler is attached.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Account_EmailPasswordCompleted(Me, New Account_EmailPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
    End Class
    
End Namespace
