' Client-side calls to a remote SOAP web service for account purchases, license checks and
' promotional codes, added to the Service class by inheriting SoapHttpClientProtocol. Each remote
' operation can be called in three ways: a blocking method, a Begin/End pair for the IAsyncResult
' pattern, and an event-based Async method whose result arrives through a private
' On…OperationCompleted handler that raises a matching Completed event. Every call packs its
' arguments into an object array and passes the method's own name to the framework, which finds
' the SoapDocumentMethodAttribute on that method to build the wrapped, literal SOAP envelope. Each
' Async method creates its completion delegate on first use, stores it in a field of the instance,
' and reuses it for every later call.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DranoTro.Components.Services.Central
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_ChangePurchaseStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_ChangePurchaseStatus(ByVal ID As Integer, ByVal AssemblySecurityKey As String) As Object
            ' Invoke blocks until the SOAP response arrives. The string must be the name of the
            ' method carrying the SoapDocumentMethodAttribute, because the framework looks up
            ' serialization metadata by that name. The array must list the values in that method's
            ' parameter order, ID then AssemblySecurityKey; swapping them would send each value
            ' under the wrong XML element.
            Dim results() As Object = Me.Invoke("Account_ChangePurchaseStatus", New Object() {ID, AssemblySecurityKey})
            ' Element 0 of the returned array is the operation's return value. It is handed back
            ' as Object without any cast, so callers must convert it to whatever type they expect.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_ChangePurchaseStatus(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. The callback and
            ' asyncState are given back to the caller through the IAsyncResult, which must later
            ' be passed to EndAccount_ChangePurchaseStatus to collect the result.
            Return Me.BeginInvoke("Account_ChangePurchaseStatus", New Object() {ID, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_ChangePurchaseStatus(ByVal asyncResult As System.IAsyncResult) As Object
            ' EndInvoke waits if the request is still running. It rethrows any SOAP fault or
            ' transport error raised during the call, so errors from a Begin call only surface
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_ChangePurchaseStatusAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String)
            ' Passes Nothing as userState. A completion handler then cannot tell apart several of
            ' these calls made with this overload by their state object.
            Me.Account_ChangePurchaseStatusAsync(ID, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_ChangePurchaseStatusAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The delegate is created once and reused, so every event-based call of this operation
            ' on this instance routes to the same private completion handler.
            If (Me.Account_ChangePurchaseStatusOperationCompleted Is Nothing) Then
                Me.Account_ChangePurchaseStatusOperationCompleted = AddressOf Me.OnAccount_ChangePurchaseStatusOperationCompleted
            End If
            ' Returns immediately. The framework later calls the stored delegate with an
            ' InvokeCompletedEventArgs, posting it through the synchronization context current at
            ' this call, so a handler subscribed from a UI thread runs back on that thread.
            Me.InvokeAsync("Account_ChangePurchaseStatus", New Object() {ID, AssemblySecurityKey}, Me.Account_ChangePurchaseStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the framework's untyped completion notice into the typed
        ''' Account_ChangePurchaseStatusCompleted event for this operation.
        ''' </summary>
        Private Sub OnAccount_ChangePurchaseStatusOperationCompleted(ByVal arg As Object)
            ' The hidden event field is Nothing while no handler is subscribed. In that case no
            ' event args are built and the response is dropped, so subscribe before starting the
            ' call.
            If (Not (Me.Account_ChangePurchaseStatusCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands this callback an InvokeCompletedEventArgs, so the cast
                ' holds for calls started by the Async method above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. When Error
                ' is set, the result is not usable, so handlers should check Error before reading
                ' the result.
                RaiseEvent Account_ChangePurchaseStatusCompleted(Me, New Account_ChangePurchaseStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_GetPurchaseHistory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_GetPurchaseHistory(ByVal Email As String, ByVal AssemblySecurityKey As String) As Object
            ' Email and AssemblySecurityKey are sent in that order, matching the parameters of
            ' this attributed method.
            Dim results() As Object = Me.Invoke("Account_GetPurchaseHistory", New Object() {Email, AssemblySecurityKey})
            ' The purchase history comes back untyped; its shape is decided entirely by the
            ' response and the serializer, not by this method.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_GetPurchaseHistory(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult returned here is the only handle for fetching the history later
            ' through EndAccount_GetPurchaseHistory.
            Return Me.BeginInvoke("Account_GetPurchaseHistory", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_GetPurchaseHistory(ByVal asyncResult As System.IAsyncResult) As Object
            ' Any server fault from the begun request is raised from this line, not from the Begin
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_GetPurchaseHistoryAsync(ByVal Email As String, ByVal AssemblySecurityKey As String)
            ' With userState left as Nothing, the caller cannot match a completed history request
            ' back to the Email that started it.
            Me.Account_GetPurchaseHistoryAsync(Email, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_GetPurchaseHistoryAsync(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' This operation has its own delegate field, separate from the other operations, so
            ' their completions never cross into each other's events.
            If (Me.Account_GetPurchaseHistoryOperationCompleted Is Nothing) Then
                Me.Account_GetPurchaseHistoryOperationCompleted = AddressOf Me.OnAccount_GetPurchaseHistoryOperationCompleted
            End If
            ' The Email is carried only in the request; it does not appear in the completion event
            ' unless the caller also passes it as userState.
            Me.InvokeAsync("Account_GetPurchaseHistory", New Object() {Email, AssemblySecurityKey}, Me.Account_GetPurchaseHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnAccount_GetPurchaseHistoryOperationCompleted(ByVal arg As Object)
            ' With no subscriber to Account_GetPurchaseHistoryCompleted, the finished call has no
            ' observable effect.
            If (Not (Me.Account_GetPurchaseHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array goes to the event args, which pick the return value out
                ' of it.
                RaiseEvent Account_GetPurchaseHistoryCompleted(Me, New Account_GetPurchaseHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_GetPurchaseDetails", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_GetPurchaseDetails(ByVal Email As String, ByVal PurchaseID As Integer, ByVal AssemblySecurityKey As String) As Object
            ' The array has three elements here, Email, PurchaseID and AssemblySecurityKey, and
            ' must keep exactly that order to line up with the declared parameters.
            Dim results() As Object = Me.Invoke("Account_GetPurchaseDetails", New Object() {Email, PurchaseID, AssemblySecurityKey})
            ' The purchase details are returned as an untyped Object, just as for the history
            ' call.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_GetPurchaseDetails(ByVal Email As String, ByVal PurchaseID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the same three values as the blocking call, so both forms
            ' produce an identical SOAP request.
            Return Me.BeginInvoke("Account_GetPurchaseDetails", New Object() {Email, PurchaseID, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_GetPurchaseDetails(ByVal asyncResult As System.IAsyncResult) As Object
            ' This must receive the IAsyncResult from BeginAccount_GetPurchaseDetails, since the
            ' result is read from that pending call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_GetPurchaseDetailsAsync(ByVal Email As String, ByVal PurchaseID As Integer, ByVal AssemblySecurityKey As String)
            ' Forwards the same three values and adds Nothing as the user state.
            Me.Account_GetPurchaseDetailsAsync(Email, PurchaseID, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_GetPurchaseDetailsAsync(ByVal Email As String, ByVal PurchaseID As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The handler is bound once per instance; later calls skip the assignment and reuse
            ' it.
            If (Me.Account_GetPurchaseDetailsOperationCompleted Is Nothing) Then
                Me.Account_GetPurchaseDetailsOperationCompleted = AddressOf Me.OnAccount_GetPurchaseDetailsOperationCompleted
            End If
            ' Several detail requests may run at once. Only the userState passed here lets the
            ' completed handlers tell which PurchaseID each result belongs to.
            Me.InvokeAsync("Account_GetPurchaseDetails", New Object() {Email, PurchaseID, AssemblySecurityKey}, Me.Account_GetPurchaseDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnAccount_GetPurchaseDetailsOperationCompleted(ByVal arg As Object)
            ' No subscriber means the completion is ignored and nothing is raised.
            If (Not (Me.Account_GetPurchaseDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result reaches subscribers only through this typed event args object.
                RaiseEvent Account_GetPurchaseDetailsCompleted(Me, New Account_GetPurchaseDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_GetLastPurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_GetLastPurchase(ByVal Email As String, ByVal AssemblySecurityKey As String) As Object
            ' The operation takes only the Email and the key and returns the most recent purchase
            ' as an untyped Object.
            Dim results() As Object = Me.Invoke("Account_GetLastPurchase", New Object() {Email, AssemblySecurityKey})
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_GetLastPurchase(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request built here matches the blocking Account_GetLastPurchase call.
            Return Me.BeginInvoke("Account_GetLastPurchase", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_GetLastPurchase(ByVal asyncResult As System.IAsyncResult) As Object
            ' Collects the pending result and raises any fault from the server call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_GetLastPurchaseAsync(ByVal Email As String, ByVal AssemblySecurityKey As String)
            ' Uses Nothing as userState, which the completion event passes back unchanged.
            Me.Account_GetLastPurchaseAsync(Email, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_GetLastPurchaseAsync(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The delegate is created on the first event-based call and kept for reuse.
            If (Me.Account_GetLastPurchaseOperationCompleted Is Nothing) Then
                Me.Account_GetLastPurchaseOperationCompleted = AddressOf Me.OnAccount_GetLastPurchaseOperationCompleted
            End If
            ' Returns before the server answers; the result arrives through
            ' OnAccount_GetLastPurchaseOperationCompleted.
            Me.InvokeAsync("Account_GetLastPurchase", New Object() {Email, AssemblySecurityKey}, Me.Account_GetLastPurchaseOperationCompleted, userState)
        End Sub
        
        Private Sub OnAccount_GetLastPurchaseOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nobody listens to Account_GetLastPurchaseCompleted.
            If (Not (Me.Account_GetLastPurchaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the Results array through so the event args can expose the last purchase.
                RaiseEvent Account_GetLastPurchaseCompleted(Me, New Account_GetLastPurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_GetLastPurchaseID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_GetLastPurchaseID(ByVal Email As String, ByVal AssemblySecurityKey As String) As Integer
            ' Same request shape as Account_GetLastPurchase, but this operation's return is
            ' declared as Integer.
            Dim results() As Object = Me.Invoke("Account_GetLastPurchaseID", New Object() {Email, AssemblySecurityKey})
            ' Under Option Strict Off, CType unboxes the returned value. If element 0 were
            ' Nothing, the conversion would yield 0 instead of failing, so 0 cannot be told apart
            ' from a missing value here.
            Return CType(results(0), Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_GetLastPurchaseID(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the ID lookup; the Integer result is only available through
            ' EndAccount_GetLastPurchaseID.
            Return Me.BeginInvoke("Account_GetLastPurchaseID", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_GetLastPurchaseID(ByVal asyncResult As System.IAsyncResult) As Integer
            ' EndInvoke rethrows errors from the request before any cast is attempted.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Performs the same Integer conversion as the blocking call, so both forms return
            ' identical values for the same response.
            Return CType(results(0), Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_GetLastPurchaseIDAsync(ByVal Email As String, ByVal AssemblySecurityKey As String)
            ' Supplies Nothing as the state object for the event-based ID lookup.
            Me.Account_GetLastPurchaseIDAsync(Email, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_GetLastPurchaseIDAsync(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' This field is separate from the one used by Account_GetLastPurchase, so the two
            ' lookups raise different events.
            If (Me.Account_GetLastPurchaseIDOperationCompleted Is Nothing) Then
                Me.Account_GetLastPurchaseIDOperationCompleted = AddressOf Me.OnAccount_GetLastPurchaseIDOperationCompleted
            End If
            ' Sends the Email and the key; the Integer result is read later from the event args,
            ' not returned here.
            Me.InvokeAsync("Account_GetLastPurchaseID", New Object() {Email, AssemblySecurityKey}, Me.Account_GetLastPurchaseIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnAccount_GetLastPurchaseIDOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to Account_GetLastPurchaseIDCompleted, the returned ID is
            ' discarded.
            If (Not (Me.Account_GetLastPurchaseIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the raw Results array; any Integer conversion happens
                ' inside that class.
                RaiseEvent Account_GetLastPurchaseIDCompleted(Me, New Account_GetLastPurchaseIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_ValidateLicense", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_ValidateLicense(ByVal LicenseKey As String) As Boolean
            ' Unlike the account calls above, this operation sends only the LicenseKey, with no
            ' AssemblySecurityKey.
            Dim results() As Object = Me.Invoke("Account_ValidateLicense", New Object() {LicenseKey})
            ' The Boolean is unboxed from element 0. Under this file's Option Strict Off, Nothing
            ' converts to False, so an empty result reads as an invalid license.
            Return CType(results(0), Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_ValidateLicense(ByVal LicenseKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element array must match the single LicenseKey parameter of
            ' Account_ValidateLicense.
            Return Me.BeginInvoke("Account_ValidateLicense", New Object() {LicenseKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_ValidateLicense(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' A fault during the license check surfaces here as an exception, not as a False
            ' result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same Boolean conversion as the blocking form.
            Return CType(results(0), Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_ValidateLicenseAsync(ByVal LicenseKey As String)
            ' Forwards the LicenseKey with Nothing as userState.
            Me.Account_ValidateLicenseAsync(LicenseKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_ValidateLicenseAsync(ByVal LicenseKey As String, ByVal userState As Object)
            ' The license check keeps its own completion delegate, created lazily on the first
            ' call.
            If (Me.Account_ValidateLicenseOperationCompleted Is Nothing) Then
                Me.Account_ValidateLicenseOperationCompleted = AddressOf Me.OnAccount_ValidateLicenseOperationCompleted
            End If
            ' The call is asynchronous; the Boolean result is only reachable through
            ' Account_ValidateLicenseCompleted.
            Me.InvokeAsync("Account_ValidateLicense", New Object() {LicenseKey}, Me.Account_ValidateLicenseOperationCompleted, userState)
        End Sub
        
        Private Sub OnAccount_ValidateLicenseOperationCompleted(ByVal arg As Object)
            ' The check's outcome is lost if no handler is attached when the response arrives.
            If (Not (Me.Account_ValidateLicenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel with the result; a handler should check Error before
                ' trusting the Boolean.
                RaiseEvent Account_ValidateLicenseCompleted(Me, New Account_ValidateLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_ValidateLicense_3_5", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_ValidateLicense_3_5(ByVal LicenseKey As String, ByVal ProductGUID As String) As Boolean
            ' This operation has a different SOAP action from Account_ValidateLicense and sends
            ' two strings, LicenseKey then ProductGUID. ProductGUID is passed as a plain string
            ' without any format check here.
            Dim results() As Object = Me.Invoke("Account_ValidateLicense_3_5", New Object() {LicenseKey, ProductGUID})
            ' Unboxes the Boolean result the same way as Account_ValidateLicense, with Nothing
            ' becoming False.
            Return CType(results(0), Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_ValidateLicense_3_5(ByVal LicenseKey As String, ByVal ProductGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The two values must stay in LicenseKey, ProductGUID order to match the attributed
            ' method's parameters.
            Return Me.BeginInvoke("Account_ValidateLicense_3_5", New Object() {LicenseKey, ProductGUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_ValidateLicense_3_5(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any failure of the begun request before reading element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_ValidateLicense_3_5Async(ByVal LicenseKey As String, ByVal ProductGUID As String)
            ' Forwards both strings with Nothing as userState.
            Me.Account_ValidateLicense_3_5Async(LicenseKey, ProductGUID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_ValidateLicense_3_5Async(ByVal LicenseKey As String, ByVal ProductGUID As String, ByVal userState As Object)
            ' This delegate field is distinct from Account_ValidateLicenseOperationCompleted, so
            ' each version raises its own event.
            If (Me.Account_ValidateLicense_3_5OperationCompleted Is Nothing) Then
                Me.Account_ValidateLicense_3_5OperationCompleted = AddressOf Me.OnAccount_ValidateLicense_3_5OperationCompleted
            End If
            ' Starts the two-argument check without blocking; the result is delivered to
            ' OnAccount_ValidateLicense_3_5OperationCompleted.
            Me.InvokeAsync("Account_ValidateLicense_3_5", New Object() {LicenseKey, ProductGUID}, Me.Account_ValidateLicense_3_5OperationCompleted, userState)
        End Sub
        
        Private Sub OnAccount_ValidateLicense_3_5OperationCompleted(ByVal arg As Object)
            ' Only raises Account_ValidateLicense_3_5Completed when at least one handler is
            ' subscribed.
            If (Not (Me.Account_ValidateLicense_3_5CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw results and status to the typed args, the only place subscribers
                ' can read the Boolean.
                RaiseEvent Account_ValidateLicense_3_5Completed(Me, New Account_ValidateLicense_3_5CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PromotionalCode_Create", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PromotionalCode_Create(ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String) As Boolean
            ' The four values go in declared order. For example, Name "SPRING", Description
            ' "Sale", PercentOff 15 and the key are sent as {"SPRING", "Sale", 15.0, key}.
            ' PercentOff is sent as a Double with no range check on this side.
            Dim results() As Object = Me.Invoke("PromotionalCode_Create", New Object() {Name, Description, PercentOff, AssemblySecurityKey})
            ' Converts element 0 to Boolean; under Option Strict Off a Nothing result would read
            ' as False.
            Return CType(results(0), Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginPromotionalCode_Create(ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same four-element array as the blocking call and returns a handle for
            ' EndPromotionalCode_Create.
            Return Me.BeginInvoke("PromotionalCode_Create", New Object() {Name, Description, PercentOff, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPromotionalCode_Create(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' A server fault during creation is raised here rather than returned as False.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_CreateAsync(ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String)
            ' Passes all four creation values through and adds Nothing as the state.
            Me.PromotionalCode_CreateAsync(Name, Description, PercentOff, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_CreateAsync(ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The creation delegate is cached on this instance after the first event-based call.
            If (Me.PromotionalCode_CreateOperationCompleted Is Nothing) Then
                Me.PromotionalCode_CreateOperationCompleted = AddressOf Me.OnPromotionalCode_CreateOperationCompleted
            End If
            ' The outcome of creating the code is reported only through
            ' PromotionalCode_CreateCompleted.
            Me.InvokeAsync("PromotionalCode_Create", New Object() {Name, Description, PercentOff, AssemblySecurityKey}, Me.PromotionalCode_CreateOperationCompleted, userState)
        End Sub
        
        Private Sub OnPromotionalCode_CreateOperationCompleted(ByVal arg As Object)
            ' If nothing subscribes to PromotionalCode_CreateCompleted, the caller never learns
            ' whether the code was created.
            If (Not (Me.PromotionalCode_CreateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the Results array along with any Error.
                RaiseEvent PromotionalCode_CreateCompleted(Me, New PromotionalCode_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PromotionalCode_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PromotionalCode_Delete(ByVal ID As Integer, ByVal AssemblySecurityKey As String) As Boolean
            ' Deletes by numeric ID rather than by Name, sending ID then AssemblySecurityKey.
            Dim results() As Object = Me.Invoke("PromotionalCode_Delete", New Object() {ID, AssemblySecurityKey})
            ' Converts element 0 to Boolean; a Nothing result would give False.
            Return CType(results(0), Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginPromotionalCode_Delete(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the deletion without blocking; the Boolean is read through
            ' EndPromotionalCode_Delete.
            Return Me.BeginInvoke("PromotionalCode_Delete", New Object() {ID, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPromotionalCode_Delete(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any error from the deletion request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_DeleteAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String)
            ' Uses Nothing as userState, so concurrent deletions cannot be matched to their IDs
            ' through the event.
            Me.PromotionalCode_DeleteAsync(ID, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_DeleteAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The deletion's completion delegate is bound once and then reused.
            If (Me.PromotionalCode_DeleteOperationCompleted Is Nothing) Then
                Me.PromotionalCode_DeleteOperationCompleted = AddressOf Me.OnPromotionalCode_DeleteOperationCompleted
            End If
            ' Returns before the server confirms the deletion.
            Me.InvokeAsync("PromotionalCode_Delete", New Object() {ID, AssemblySecurityKey}, Me.PromotionalCode_DeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnPromotionalCode_DeleteOperationCompleted(ByVal arg As Object)
            ' The deletion result is dropped when PromotionalCode_DeleteCompleted has no handlers.
            If (Not (Me.PromotionalCode_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers read the deletion outcome and any error from these typed args.
                RaiseEvent PromotionalCode_DeleteCompleted(Me, New PromotionalCode_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PromotionalCode_GetPercentOff", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PromotionalCode_GetPercentOff(ByVal Name As String, ByVal AssemblySecurityKey As String) As Double
            ' Looks a code up by Name, unlike PromotionalCode_Delete, which takes an ID.
            Dim results() As Object = Me.Invoke("PromotionalCode_GetPercentOff", New Object() {Name, AssemblySecurityKey})
            ' Unboxes the Double. Under Option Strict Off, a Nothing result becomes 0.0, which
            ' looks the same as a code with no discount.
            Return CType(results(0), Double)
        End Function
        
        '''<remarks/>
        Public Function BeginPromotionalCode_GetPercentOff(ByVal Name As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the lookup; the Double result comes from EndPromotionalCode_GetPercentOff.
            Return Me.BeginInvoke("PromotionalCode_GetPercentOff", New Object() {Name, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPromotionalCode_GetPercentOff(ByVal asyncResult As System.IAsyncResult) As Double
            ' Raises any fault from the lookup before element 0 is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same Double conversion as the blocking call, so Nothing again gives 0.0.
            Return CType(results(0), Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_GetPercentOffAsync(ByVal Name As String, ByVal AssemblySecurityKey As String)
            ' Forwards Name and the key with Nothing as userState.
            Me.PromotionalCode_GetPercentOffAsync(Name, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_GetPercentOffAsync(ByVal Name As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The lookup's completion delegate is cached after its first use.
            If (Me.PromotionalCode_GetPercentOffOperationCompleted Is Nothing) Then
                Me.PromotionalCode_GetPercentOffOperationCompleted = AddressOf Me.OnPromotionalCode_GetPercentOffOperationCompleted
            End If
            ' The discount value arrives later through PromotionalCode_GetPercentOffCompleted.
            Me.InvokeAsync("PromotionalCode_GetPercentOff", New Object() {Name, AssemblySecurityKey}, Me.PromotionalCode_GetPercentOffOperationCompleted, userState)
        End Sub
        
        Private Sub OnPromotionalCode_GetPercentOffOperationCompleted(ByVal arg As Object)
            ' No args are built and the Double is discarded when no handler is subscribed.
            If (Not (Me.PromotionalCode_GetPercentOffCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results, error, cancel flag and state to the typed event args.
                RaiseEvent PromotionalCode_GetPercentOffCompleted(Me, New PromotionalCode_GetPercentOffCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PromotionalCode_GetAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PromotionalCode_GetAll(ByVal AssemblySecurityKey As String) As Object
            ' Only the AssemblySecurityKey is sent; the operation takes no filter, so it asks for
            ' every code in one call.
            Dim results() As Object = Me.Invoke("PromotionalCode_GetAll", New Object() {AssemblySecurityKey})
            ' The list comes back as an untyped Object for the caller to interpret.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginPromotionalCode_GetAll(ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the same one-argument request; pair it with EndPromotionalCode_GetAll.
            Return Me.BeginInvoke("PromotionalCode_GetAll", New Object() {AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPromotionalCode_GetAll(ByVal asyncResult As System.IAsyncResult) As Object
            ' Rethrows any error raised while fetching the list.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns element 0 uncast, the same as the blocking form.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_GetAllAsync(ByVal AssemblySecurityKey As String)
            ' Forwards the key with Nothing as userState to the overload that also takes a state
            ' object.
            Me.PromotionalCode_GetAllAsync(AssemblySecurityKey, Nothing)
        End Sub
        
    End Class
    
End Namespace
