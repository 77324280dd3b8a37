' Lets the program call remote SOAP operations for purchases, licence checks and promotional codes
' as ordinary methods on one client object. Most operations come in three shapes that send the
' same server action: a blocking call through Invoke, a Begin/End pair over BeginInvoke and
' EndInvoke, and an event-driven Async overload whose completion handler raises a Completed event.
' Each Async path keeps its completion delegate in its own field of the class, built on first use
' and reused after. An End call needs the IAsyncResult from its own Begin call. Completed handlers
' must be attached before an Async call finishes, or its outcome is not delivered.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Components
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub Account_ChangePurchaseStatusAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String)
            ' Passes Nothing as userState. Any number of these calls may then be pending together,
            ' but their completions cannot be told apart by state.
            Me.Account_ChangePurchaseStatusAsync(ID, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_ChangePurchaseStatusAsync( _
                    ByVal ID As Integer,  _
                    ByVal AssemblySecurityKey As String,  _
                    ByVal userState As Object)
            ' The completion delegate is built once and kept in a field, so later calls of this
            ' operation reuse it. If two threads make the first call at once, each may assign it,
            ' and either way the field ends up holding an equivalent delegate.
            If (Me.Account_ChangePurchaseStatusOperationCompleted Is Nothing) Then
                ' AddressOf turns the one-argument Sub into the field's delegate type. InvokeAsync
                ' takes a SendOrPostCallback, whose single Object parameter matches this handler.
                Me.Account_ChangePurchaseStatusOperationCompleted = AddressOf Me.OnAccount_ChangePurchaseStatusOperationCompleted
            End If
            ' A userState other than Nothing must not equal that of a call still pending, or
            ' InvokeAsync throws. The completion callback is posted through the synchronization
            ' context captured at this point.
            Me.InvokeAsync("Account_ChangePurchaseStatus", New Object() {ID, AssemblySecurityKey}, Me.Account_ChangePurchaseStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the background call ends. In Windows Forms, a call started on the UI thread
        ''' completes on that same thread, so handlers may touch controls directly.
        ''' </summary>
        Private Sub OnAccount_ChangePurchaseStatusOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing delegate. With no subscriber the outcome is dropped
            ' silently, and that includes any error or cancellation.
            If (Not (Me.Account_ChangePurchaseStatusCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs. Any other
                ' argument type would fail this cast.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A server fault or transport failure is not thrown here. It travels in Error, so
                ' a handler must check Error and Cancelled before it reads the result.
                RaiseEvent Account_ChangePurchaseStatusCompleted(Me, New Account_ChangePurchaseStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_GetPurchaseHistory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_GetPurchaseHistory(ByVal Email As String, ByVal AssemblySecurityKey As String) As Object
            ' Invoke finds the SOAP action and the element names by reflecting on the method whose
            ' name is this string. The string must therefore stay equal to this method's name, and
            ' the array must list the arguments in the declared parameter order. A mismatch fails
            ' at run time, not at compile time.
            Dim results() As Object = Me.Invoke("Account_GetPurchaseHistory", New Object() {Email, AssemblySecurityKey})
            ' results(0) holds the return value. The return type is untyped, so the caller gets
            ' whatever the XML serializer produced and must check its runtime type before use.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_GetPurchaseHistory(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback given here is not marshalled to the UI thread. Code in it must not
            ' touch controls without Invoke.
            Return Me.BeginInvoke("Account_GetPurchaseHistory", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_GetPurchaseHistory(ByVal asyncResult As System.IAsyncResult) As Object
            ' Blocks until the call finishes if it has not yet done so. Any fault from the call is
            ' rethrown here instead of being returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 is the return value on this path too, so Begin/End and the blocking call
            ' yield the same object for the same reply.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_GetPurchaseHistoryAsync(ByVal Email As String, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as userState, so several history lookups can be pending
            ' together but share no state to tell their completions apart.
            Me.Account_GetPurchaseHistoryAsync(Email, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_GetPurchaseHistoryAsync(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Tests only the history field. Each operation caches its delegate separately, so a
            ' delegate stored for another operation is never picked up here.
            If (Me.Account_GetPurchaseHistoryOperationCompleted Is Nothing) Then
                ' The handler bound here decides which Completed event fires. Binding another
                ' operation's handler would raise the wrong event with this call's results.
                Me.Account_GetPurchaseHistoryOperationCompleted = AddressOf Me.OnAccount_GetPurchaseHistoryOperationCompleted
            End If
            ' The argument order, Email then AssemblySecurityKey, and the action name must match
            ' the attributed blocking method, because both build their message from it.
            Me.InvokeAsync("Account_GetPurchaseHistory", New Object() {Email, AssemblySecurityKey}, Me.Account_GetPurchaseHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives InvokeAsync's completion object on the captured context and converts it into
        ''' the history-specific event arguments.
        ''' </summary>
        Private Sub OnAccount_GetPurchaseHistoryOperationCompleted(ByVal arg As Object)
            ' With no handler attached, nothing is cast or wrapped, and nothing is kept for a
            ' handler that subscribes later.
            If (Not (Me.Account_GetPurchaseHistoryCompletedEvent) Is Nothing) Then
                ' invokeArgs.Results is the same array the blocking call reads, with the return
                ' value at index 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through as received, so a handler
                ' gets back exactly the userState it gave the Async overload.
                RaiseEvent Account_GetPurchaseHistoryCompleted(Me, New Account_GetPurchaseHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_GetPurchaseDetails", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_GetPurchaseDetails(ByVal Email As String, ByVal PurchaseID As Integer, ByVal AssemblySecurityKey As String) As Object
            ' Both Email and PurchaseID go in the request, in that order, ahead of the key.
            Dim results() As Object = Me.Invoke("Account_GetPurchaseDetails", New Object() {Email, PurchaseID, AssemblySecurityKey})
            ' Untyped like the history lookup. The single purchase comes back as whatever object
            ' the serializer builds from the response element.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_GetPurchaseDetails(ByVal Email As String, ByVal PurchaseID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must mirror the blocking form exactly, Email, PurchaseID, key, since both
            ' paths are described by the same attributed method.
            Return Me.BeginInvoke("Account_GetPurchaseDetails", New Object() {Email, PurchaseID, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_GetPurchaseDetails(ByVal asyncResult As System.IAsyncResult) As Object
            ' As with the other End methods, this must receive the IAsyncResult returned by the
            ' matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns index 0 unchanged, the same value Account_GetPurchaseDetails gives for an
            ' identical reply.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_GetPurchaseDetailsAsync(ByVal Email As String, ByVal PurchaseID As Integer, ByVal AssemblySecurityKey As String)
            ' Passes Nothing as userState. To tell concurrent detail requests apart, use the
            ' four-argument overload, for example with the PurchaseID boxed as the state.
            Me.Account_GetPurchaseDetailsAsync(Email, PurchaseID, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_GetPurchaseDetailsAsync(ByVal Email As String, ByVal PurchaseID As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Tests only the details delegate field. The other operations' cached delegates play
            ' no part here.
            If (Me.Account_GetPurchaseDetailsOperationCompleted Is Nothing) Then
                ' Binds the details handler, which is the only route to
                ' Account_GetPurchaseDetailsCompleted.
                Me.Account_GetPurchaseDetailsOperationCompleted = AddressOf Me.OnAccount_GetPurchaseDetailsOperationCompleted
            End If
            ' A non-Nothing userState must differ from that of every call still pending on this
            ' client instance, not only other detail calls, since InvokeAsync tracks pending calls
            ' per instance.
            Me.InvokeAsync("Account_GetPurchaseDetails", New Object() {Email, PurchaseID, AssemblySecurityKey}, Me.Account_GetPurchaseDetailsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured when the details call started and wraps the outcome for
        ''' subscribers.
        ''' </summary>
        Private Sub OnAccount_GetPurchaseDetailsOperationCompleted(ByVal arg As Object)
            ' Subscribers are checked before any work, so an unobserved details call costs only
            ' its network round trip.
            If (Not (Me.Account_GetPurchaseDetailsCompletedEvent) Is Nothing) Then
                ' The cast succeeds because InvokeAsync is the only caller that passes this
                ' handler.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires once per completed details call, on the same thread as this handler.
                RaiseEvent Account_GetPurchaseDetailsCompleted(Me, New Account_GetPurchaseDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_GetLastPurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_GetLastPurchase(ByVal Email As String, ByVal AssemblySecurityKey As String) As Object
            ' The wrapped, literal style sends Email and the key as child elements of one request
            ' element named after the action.
            Dim results() As Object = Me.Invoke("Account_GetLastPurchase", New Object() {Email, AssemblySecurityKey})
            ' Untyped result, so a caller must test the runtime type of the last purchase before
            ' reading it.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_GetLastPurchase(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same action and argument order as the blocking form. Only the way the result is
            ' collected differs.
            Return Me.BeginInvoke("Account_GetLastPurchase", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_GetLastPurchase(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 is passed on without conversion, matching Account_GetLastPurchase.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_GetLastPurchaseAsync(ByVal Email As String, ByVal AssemblySecurityKey As String)
            ' Forwards with no userState, so pending last-purchase calls cannot be told apart at
            ' completion.
            Me.Account_GetLastPurchaseAsync(Email, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_GetLastPurchaseAsync(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The delegate is created on the first Async call and reused for every later one.
            If (Me.Account_GetLastPurchaseOperationCompleted Is Nothing) Then
                ' Points the cached delegate at the last-purchase handler.
                Me.Account_GetLastPurchaseOperationCompleted = AddressOf Me.OnAccount_GetLastPurchaseOperationCompleted
            End If
            ' Sends the same two values as the blocking form. A repeated non-Nothing userState
            ' makes InvokeAsync throw before any request is sent.
            Me.InvokeAsync("Account_GetLastPurchase", New Object() {Email, AssemblySecurityKey}, Me.Account_GetLastPurchaseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion into Account_GetLastPurchaseCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnAccount_GetLastPurchaseOperationCompleted(ByVal arg As Object)
            ' When nobody listens, the outcome is dropped, including any error.
            If (Not (Me.Account_GetLastPurchaseCompletedEvent) Is Nothing) Then
                ' Reads the finished call's results, error, cancel flag and state from
                ' InvokeAsync's argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the whole Results array inside the event arguments and must
                ' check Error before using the value.
                RaiseEvent Account_GetLastPurchaseCompleted(Me, New Account_GetLastPurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_GetLastPurchaseID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_GetLastPurchaseID(ByVal Email As String, ByVal AssemblySecurityKey As String) As Integer
            ' Email and the key make up the whole request. Which purchase counts as the last one
            ' is decided by the service.
            Dim results() As Object = Me.Invoke("Account_GetLastPurchaseID", New Object() {Email, AssemblySecurityKey})
            ' Unboxes the integer element of the response. Any meaning of a particular value, such
            ' as zero, is set by the service.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_GetLastPurchaseID(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The integer is only available later through
            ' EndAccount_GetLastPurchaseID.
            Return Me.BeginInvoke("Account_GetLastPurchaseID", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_GetLastPurchaseID(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits for the call begun by BeginAccount_GetLastPurchaseID if it is still running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType from Object goes through the Visual Basic conversion routines. A boxed
            ' Integer, which the serializer yields for an int element, comes back unchanged.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_GetLastPurchaseIDAsync(ByVal Email As String, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as the state object.
            Me.Account_GetLastPurchaseIDAsync(Email, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_GetLastPurchaseIDAsync(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Lazily creates the ID completion delegate and keeps it for later calls.
            If (Me.Account_GetLastPurchaseIDOperationCompleted Is Nothing) Then
                ' Binds OnAccount_GetLastPurchaseIDOperationCompleted, so completion raises the ID
                ' event only.
                Me.Account_GetLastPurchaseIDOperationCompleted = AddressOf Me.OnAccount_GetLastPurchaseIDOperationCompleted
            End If
            ' The action name must stay identical to the attributed blocking method's name, or
            ' InvokeAsync cannot find the SOAP details.
            Me.InvokeAsync("Account_GetLastPurchaseID", New Object() {Email, AssemblySecurityKey}, Me.Account_GetLastPurchaseIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the finished ID call into its event, on the captured context.
        ''' </summary>
        Private Sub OnAccount_GetLastPurchaseIDOperationCompleted(ByVal arg As Object)
            ' Skips the cast and event when no handler is attached.
            If (Not (Me.Account_GetLastPurchaseIDCompletedEvent) Is Nothing) Then
                ' The argument is always InvokeAsync's completion object for this call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The integer is not unboxed here. It stays in Results until the event arguments
                ' read it.
                RaiseEvent Account_GetLastPurchaseIDCompleted(Me, New Account_GetLastPurchaseIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_ValidateLicense", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_ValidateLicense(ByVal LicenseKey As String) As Boolean
            ' This is the only operation here that sends no AssemblySecurityKey. The licence key
            ' alone makes up the request.
            Dim results() As Object = Me.Invoke("Account_ValidateLicense", New Object() {LicenseKey})
            ' A failed call throws rather than returning False. A caller that wants to treat
            ' "service unreachable" as "licence invalid" has to catch the exception itself.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_ValidateLicense(ByVal LicenseKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only LicenseKey is sent, in a one-element array, matching the blocking form.
            Return Me.BeginInvoke("Account_ValidateLicense", New Object() {LicenseKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_ValidateLicense(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' A failed or faulted licence check throws here, so it never reaches the Boolean
            ' conversion.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the boxed Boolean from the reply to True or False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_ValidateLicenseAsync(ByVal LicenseKey As String)
            ' Forwards without userState, so several licence checks can run together but not be
            ' told apart.
            Me.Account_ValidateLicenseAsync(LicenseKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_ValidateLicenseAsync(ByVal LicenseKey As String, ByVal userState As Object)
            ' Caches the licence completion delegate on first use.
            If (Me.Account_ValidateLicenseOperationCompleted Is Nothing) Then
                ' Binds the handler that raises Account_ValidateLicenseCompleted.
                Me.Account_ValidateLicenseOperationCompleted = AddressOf Me.OnAccount_ValidateLicenseOperationCompleted
            End If
            ' No AssemblySecurityKey appears in this request either, unlike the other Async calls
            ' in the class.
            Me.InvokeAsync("Account_ValidateLicense", New Object() {LicenseKey}, Me.Account_ValidateLicenseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the licence outcome on the context captured at call time.
        ''' </summary>
        Private Sub OnAccount_ValidateLicenseOperationCompleted(ByVal arg As Object)
            ' With no subscriber, an unreachable service goes unnoticed on this path.
            If (Not (Me.Account_ValidateLicenseCompletedEvent) Is Nothing) Then
                ' Casts to the completion type that InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler must check Error first. Reading the result of a failed call means no
                ' licence answer was received at all.
                RaiseEvent Account_ValidateLicenseCompleted(Me, New Account_ValidateLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PromotionalCode_Create", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PromotionalCode_Create(ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String) As Boolean
            ' The argument order is Name, Description, PercentOff, AssemblySecurityKey. PercentOff
            ' is written as an XML double, which is culture-invariant, so the local decimal
            ' separator has no effect on what is sent.
            Dim results() As Object = Me.Invoke("PromotionalCode_Create", New Object() {Name, Description, PercentOff, AssemblySecurityKey})
            ' True or False comes from the service's reply. What a False result means is decided
            ' by the service, not here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginPromotionalCode_Create(ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' PercentOff is boxed into the array and sent as the same XML double the blocking form
            ' writes.
            Return Me.BeginInvoke("PromotionalCode_Create", New Object() {Name, Description, PercentOff, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPromotionalCode_Create(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' A fault from the create call is raised here, not returned as False.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the reply to Boolean, as the blocking Create does.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_CreateAsync(ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing, so concurrent create calls share no state.
            Me.PromotionalCode_CreateAsync(Name, Description, PercentOff, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_CreateAsync(ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The create delegate is built once and reused.
            If (Me.PromotionalCode_CreateOperationCompleted Is Nothing) Then
                ' Binds the create handler, which raises PromotionalCode_CreateCompleted.
                Me.PromotionalCode_CreateOperationCompleted = AddressOf Me.OnPromotionalCode_CreateOperationCompleted
            End If
            ' The array order Name, Description, PercentOff, key must match the blocking Create's
            ' parameters.
            Me.InvokeAsync("PromotionalCode_Create", New Object() {Name, Description, PercentOff, AssemblySecurityKey}, Me.PromotionalCode_CreateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the create outcome for subscribers on the captured context.
        ''' </summary>
        Private Sub OnPromotionalCode_CreateOperationCompleted(ByVal arg As Object)
            ' Without subscribers the Boolean result and any error are discarded.
            If (Not (Me.PromotionalCode_CreateCompletedEvent) Is Nothing) Then
                ' The argument comes from InvokeAsync and holds Results, Error, Cancelled and
                ' UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean stays inside Results until the event arguments read it.
                RaiseEvent PromotionalCode_CreateCompleted(Me, New PromotionalCode_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PromotionalCode_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PromotionalCode_Delete(ByVal ID As Integer, ByVal AssemblySecurityKey As String) As Boolean
            ' Deletes by ID. The Name that GetPercentOff looks up cannot be used here.
            Dim results() As Object = Me.Invoke("PromotionalCode_Delete", New Object() {ID, AssemblySecurityKey})
            ' The Boolean from the reply is returned as received.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginPromotionalCode_Delete(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element request as the blocking Delete.
            Return Me.BeginInvoke("PromotionalCode_Delete", New Object() {ID, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPromotionalCode_Delete(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Waits if needed, and rethrows the call's fault if there was one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts index 0 to Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_DeleteAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String)
            ' Forwards with no state, so several pending deletes cannot be matched to their IDs at
            ' completion.
            Me.PromotionalCode_DeleteAsync(ID, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_DeleteAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Caches the delete completion delegate on first use.
            If (Me.PromotionalCode_DeleteOperationCompleted Is Nothing) Then
                ' Binds the delete handler.
                Me.PromotionalCode_DeleteOperationCompleted = AddressOf Me.OnPromotionalCode_DeleteOperationCompleted
            End If
            ' Passing the ID as userState would let a handler tell which delete finished, provided
            ' no two pending calls use the same ID.
            Me.InvokeAsync("PromotionalCode_Delete", New Object() {ID, AssemblySecurityKey}, Me.PromotionalCode_DeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the delete event on the context captured at call time.
        ''' </summary>
        Private Sub OnPromotionalCode_DeleteOperationCompleted(ByVal arg As Object)
            ' No subscriber means the outcome is dropped.
            If (Not (Me.PromotionalCode_DeleteCompletedEvent) Is Nothing) Then
                ' Casts the completion object InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the four completion values through unchanged.
                RaiseEvent PromotionalCode_DeleteCompleted(Me, New PromotionalCode_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PromotionalCode_GetPercentOff", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PromotionalCode_GetPercentOff(ByVal Name As String, ByVal AssemblySecurityKey As String) As Double
            ' Looks a code up by Name and returns only its percentage. Delete and Edit, in
            ' contrast, identify a code by ID.
            Dim results() As Object = Me.Invoke("PromotionalCode_GetPercentOff", New Object() {Name, AssemblySecurityKey})
            ' Unboxes the double element. Whether 15 means fifteen percent or a fraction is set by
            ' the service, so callers must read it the way Create and Edit supply PercentOff.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Function BeginPromotionalCode_GetPercentOff(ByVal Name As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends Name and key, as the blocking lookup does.
            Return Me.BeginInvoke("PromotionalCode_GetPercentOff", New Object() {Name, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPromotionalCode_GetPercentOff(ByVal asyncResult As System.IAsyncResult) As Double
            ' A lookup that fails on the service throws here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts index 0 to Double.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_GetPercentOffAsync(ByVal Name As String, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as userState.
            Me.PromotionalCode_GetPercentOffAsync(Name, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_GetPercentOffAsync(ByVal Name As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Lazily creates the percent-off completion delegate.
            If (Me.PromotionalCode_GetPercentOffOperationCompleted Is Nothing) Then
                ' Binds the handler that raises PromotionalCode_GetPercentOffCompleted.
                Me.PromotionalCode_GetPercentOffOperationCompleted = AddressOf Me.OnPromotionalCode_GetPercentOffOperationCompleted
            End If
            ' Passing the Name as userState would identify each lookup at completion, as long as
            ' the same Name is never pending twice.
            Me.InvokeAsync("PromotionalCode_GetPercentOff", New Object() {Name, AssemblySecurityKey}, Me.PromotionalCode_GetPercentOffOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the percent-off result for subscribers.
        ''' </summary>
        Private Sub OnPromotionalCode_GetPercentOffOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached.
            If (Not (Me.PromotionalCode_GetPercentOffCompletedEvent) Is Nothing) Then
                ' Reads the completion object from InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Double stays boxed in Results until the event arguments read it.
                RaiseEvent PromotionalCode_GetPercentOffCompleted(Me, New PromotionalCode_GetPercentOffCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PromotionalCode_GetAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PromotionalCode_GetAll(ByVal AssemblySecurityKey As String) As Object
            ' The key is the only argument, and the list comes back untyped, like the purchase
            ' lookups.
            Dim results() As Object = Me.Invoke("PromotionalCode_GetAll", New Object() {AssemblySecurityKey})
            ' Returned untyped, so callers must check the runtime type before walking the list.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Function BeginPromotionalCode_GetAll(ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element array holds only the key, as in the blocking form.
            Return Me.BeginInvoke("PromotionalCode_GetAll", New Object() {AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPromotionalCode_GetAll(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits for completion and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 is passed on unconverted.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_GetAllAsync(ByVal AssemblySecurityKey As String)
            ' Forwards with no state.
            Me.PromotionalCode_GetAllAsync(AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_GetAllAsync(ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Caches the list completion delegate on first use.
            If (Me.PromotionalCode_GetAllOperationCompleted Is Nothing) Then
                ' Binds the list handler.
                Me.PromotionalCode_GetAllOperationCompleted = AddressOf Me.OnPromotionalCode_GetAllOperationCompleted
            End If
            ' Sends only the key. A repeated non-Nothing userState throws before sending.
            Me.InvokeAsync("PromotionalCode_GetAll", New Object() {AssemblySecurityKey}, Me.PromotionalCode_GetAllOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the list event on the captured context.
        ''' </summary>
        Private Sub OnPromotionalCode_GetAllOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the list is discarded.
            If (Not (Me.PromotionalCode_GetAllCompletedEvent) Is Nothing) Then
                ' Casts InvokeAsync's completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The list reaches handlers inside Results, untyped.
                RaiseEvent PromotionalCode_GetAllCompleted(Me, New PromotionalCode_GetAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PromotionalCode_Edit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PromotionalCode_Edit(ByVal ID As Integer, ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String) As Boolean
            ' There is no partial-update form. Every field is sent on each call, so unchanged
            ' values must be passed back as they are.
            Dim results() As Object = Me.Invoke("PromotionalCode_Edit", New Object() {ID, Name, Description, PercentOff, AssemblySecurityKey})
            ' ID picks the code to change. The Boolean reports what the service replied.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginPromotionalCode_Edit(ByVal ID As Integer, ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The five-element array must keep the order ID, Name, Description, PercentOff, key.
            Return Me.BeginInvoke("PromotionalCode_Edit", New Object() {ID, Name, Description, PercentOff, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPromotionalCode_Edit(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Waits for the edit and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the reply to Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_EditAsync(ByVal ID As Integer, ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as userState.
            Me.PromotionalCode_EditAsync(ID, Name, Description, PercentOff, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_EditAsync(ByVal ID As Integer, ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Caches the edit completion delegate on first use.
            If (Me.PromotionalCode_EditOperationCompleted Is Nothing) Then
                ' Binds the edit handler, which raises PromotionalCode_EditCompleted.
                Me.PromotionalCode_EditOperationCompleted = AddressOf Me.OnPromotionalCode_EditOperationCompleted
            End If
            ' Sends all five values. Passing ID as userState identifies each edit, provided no two
            ' are pending for the same ID.
            Me.InvokeAsync("PromotionalCode_Edit", New Object() {ID, Name, Description, PercentOff, AssemblySecurityKey}, Me.PromotionalCode_EditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the edit outcome for subscribers on the captured context.
        ''' </summary>
        Private Sub OnPromotionalCode_EditOperationCompleted(ByVal arg As Object)
            ' No subscriber means the outcome and any error are dropped.
            If (Not (Me.PromotionalCode_EditCompletedEvent) Is Nothing) Then
                ' Casts the completion object InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancel flag and the caller's state through unchanged.
                RaiseEvent PromotionalCode_EditCompleted(Me, New PromotionalCode_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
    End Class
    
End Namespace
