' Acts as a SOAP client proxy for a remote service that handles defect reports, product records,
' license pricing, quotes and knowledge-base entries. Most operations here come in three forms: a
' blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an
' event-based XxxAsync call through InvokeAsync with a private handler that raises XxxCompleted.
' Each form passes the operation name string and a positional argument array to the base class,
' which looks up that name to find the SOAP settings declared on the blocking method. Completion
' delegates are kept in per-operation fields that are created on first use and then reused. Every
' reply arrives as an Object array, and element 0 is cast to the declared return type.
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
        
        ''' <summary>
        ''' The first argument is the SOAPAction header, and the server routes on it. With Wrapped
        ''' style, the arguments travel as child elements of an element named after the operation in
        ''' the RequestNamespace. Each element takes the name of its VB parameter, so renaming a
        ''' parameter here changes the message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Products_SubmitRequestOrDefect", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_SubmitRequestOrDefect(ByVal Summary As String, ByVal Description As String, ByVal OperatingSystem As String, ByVal Product As String, ByVal Type As String, ByVal Email As String, ByVal PhoneNumber As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Invoke uses this string to find this method's SOAP attributes, so it must stay equal
            ' to the method's own name. The array must list the arguments in the same order as the
            ' parameter list, because position decides which element each value fills.
            Dim results() As Object = Me.Invoke("Products_SubmitRequestOrDefect", New Object() {Summary, Description, OperatingSystem, Product, Type, Email, PhoneNumber, AssemblySecurityKey})
            ' The reply holds a single value at index 0. With Option Strict Off, CType of Nothing
            ' to Boolean yields False rather than throwing, so a missing value reads the same as a
            ' refusal.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The Begin form returns straight away. Its IAsyncResult must later be passed to the
        ''' matching End method, and callback runs when the reply or a failure arrives.
        ''' </summary>
        Public Function BeginProducts_SubmitRequestOrDefect(ByVal Summary As String, ByVal Description As String, ByVal OperatingSystem As String, ByVal Product As String, ByVal Type As String, ByVal Email As String, ByVal PhoneNumber As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The proxy does not read asyncState. It comes back as the AsyncState of the returned
            ' IAsyncResult, so the callback can recover whatever context the caller supplied. The
            ' argument array must keep the same order as in the blocking form, because the base
            ' class fills the wrapped request elements by position.
            Return Me.BeginInvoke("Products_SubmitRequestOrDefect", New Object() {Summary, Description, OperatingSystem, Product, Type, Email, PhoneNumber, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call has not finished. It throws any transport error or SOAP
        ''' fault the request produced, so a failure of the Begin form shows up here and not in
        ''' Begin.
        ''' </summary>
        Public Function EndProducts_SubmitRequestOrDefect(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' The returned array has the same layout as the one Invoke gives the blocking form,
            ' with the single return value at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast names the same type as the blocking form, so both call styles give callers
            ' the same result for the same reply.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The result and any error reach the caller only through the
        ''' Products_SubmitRequestOrDefectCompleted event. This Sub returns nothing and does not
        ''' wait for the reply.
        ''' </summary>
        Public Overloads Sub Products_SubmitRequestOrDefectAsync(ByVal Summary As String, ByVal Description As String, ByVal OperatingSystem As String, ByVal Product As String, ByVal Type As String, ByVal Email As String, ByVal PhoneNumber As String, ByVal AssemblySecurityKey As String)
            ' Passing Nothing as userState means the completed event cannot tell this call apart
            ' from other calls of the same operation that are running at the same time.
            Me.Products_SubmitRequestOrDefectAsync(Summary, Description, OperatingSystem, Product, Type, Email, PhoneNumber, AssemblySecurityKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged on the completed event, which lets a handler tell
        ''' overlapping calls apart. It is also the key CancelAsync uses to cancel this request.
        ''' </summary>
        Public Overloads Sub Products_SubmitRequestOrDefectAsync(ByVal Summary As String, ByVal Description As String, ByVal OperatingSystem As String, ByVal Product As String, ByVal Type As String, ByVal Email As String, ByVal PhoneNumber As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The completion delegate is kept in a field and created only on first use. Every
            ' later asynchronous call of this operation on the same proxy reuses that one delegate
            ' instead of allocating a new one.
            If (Me.Products_SubmitRequestOrDefectOperationCompleted Is Nothing) Then
                ' AddressOf binds the handler to this proxy instance, so the completed event is
                ' raised by the proxy that started the request.
                Me.Products_SubmitRequestOrDefectOperationCompleted = AddressOf Me.OnProducts_SubmitRequestOrDefectOperationCompleted
            End If
            ' InvokeAsync returns at once. The callback runs through the SynchronizationContext
            ' captured when the call starts. When the call is made from a Windows Forms UI thread,
            ' the completed event is raised on that thread, so handlers may touch controls
            ' directly.
            Me.InvokeAsync("Products_SubmitRequestOrDefect", New Object() {Summary, Description, OperatingSystem, Product, Type, Email, PhoneNumber, AssemblySecurityKey}, Me.Products_SubmitRequestOrDefectOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The parameter is typed Object because the handler is used as a SendOrPostCallback. The
        ''' base class posts its InvokeCompletedEventArgs through that delegate once the request
        ''' finishes.
        ''' </summary>
        Private Sub OnProducts_SubmitRequestOrDefectOperationCompleted(ByVal arg As Object)
            ' A VB RaiseEvent with no handlers does nothing by itself. This test only skips
            ' building the event arguments when nobody is listening. A failed or cancelled call is
            ' reported through Error and Cancelled on those arguments, not thrown from here.
            If (Not (Me.Products_SubmitRequestOrDefectCompletedEvent) Is Nothing) Then
                ' This is a narrowing cast from Object. It succeeds because InvokeAsync hands back
                ' InvokeCompletedEventArgs, and it would throw InvalidCastException if this
                ' handler were wired to some other source.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied over unchanged. A handler
                ' therefore sees the same user state object that was passed to the Async call, and
                ' it must check Error and Cancelled before reading the result.
                RaiseEvent Products_SubmitRequestOrDefectCompleted(Me, New Products_SubmitRequestOrDefectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Products_Create uses the same request and response namespace as every other operation in
        ''' this class. Only the SOAPAction and the wrapper element name differ, so those two
        ''' strings alone tell the server which operation is meant.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Products_Create", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_Create(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String) As TheServiceResponse
            ' All five arguments are strings, so swapping two of them, for example name and
            ' version, still compiles but puts each value in the wrong element. The same order is
            ' repeated in the Begin and Async forms. A SOAP fault from the server is thrown from
            ' Invoke as a SoapException before any cast runs.
            Dim results() As Object = Me.Invoke("Products_Create", New Object() {ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey})
            ' Both casts are to the same type. A reply of another type throws InvalidCastException
            ' here, while Nothing is returned as Nothing.
            Return CType(CType(results(0),TheServiceResponse),TheServiceResponse)
        End Function
        
        ''' <summary>
        ''' The Begin form sends the same wrapped request as Products_Create. BeginInvoke finds the
        ''' SOAP settings through the operation name string, not through an attribute on this
        ''' method.
        ''' </summary>
        Public Function BeginProducts_Create(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Products_Create", New Object() {ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndProducts_Create(ByVal asyncResult As System.IAsyncResult) As TheServiceResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A single cast has the same effect as the double cast in the blocking form: the
            ' TheServiceResponse reference passes through unchanged, and Nothing stays Nothing.
            Return CType(results(0),TheServiceResponse)
        End Function
        
        Public Overloads Sub Products_CreateAsync(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String)
            ' Nothing is forwarded as userState, so a handler of Products_CreateCompleted receives
            ' Nothing as UserState for every call made through this overload.
            Me.Products_CreateAsync(ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey, Nothing)
        End Sub
        
        Public Overloads Sub Products_CreateAsync(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Each operation has its own completion field, so each completed event is raised only
            ' for calls of its own operation, even when several operations run on one proxy at
            ' once.
            If (Me.Products_CreateOperationCompleted Is Nothing) Then
                Me.Products_CreateOperationCompleted = AddressOf Me.OnProducts_CreateOperationCompleted
            End If
            ' InvokeAsync returns without waiting for the reply. Faults and transport failures
            ' therefore arrive in the Error property of the event arguments instead of being
            ' thrown here.
            Me.InvokeAsync("Products_Create", New Object() {ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey}, Me.Products_CreateOperationCompleted, userState)
        End Sub
        
        Private Sub OnProducts_CreateOperationCompleted(ByVal arg As Object)
            ' When no handler is attached to Products_CreateCompleted, the reply of the call is
            ' dropped without any notice to the caller.
            If (Not (Me.Products_CreateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments carry the raw Results array, and the TheServiceResponse
                ' value sits at index 0 there, just as in the blocking form.
                RaiseEvent Products_CreateCompleted(Me, New Products_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Products_RetrieveAll takes no filter. The key is its only argument, and the result comes
        ''' back as a single array in one reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Products_RetrieveAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_RetrieveAll(ByVal AssemblySecurityKey As String) As Object()
            ' Invoke blocks the calling thread until the reply arrives or the proxy's Timeout
            ' elapses. On a UI thread, the Async form keeps the window responsive.
            Dim results() As Object = Me.Invoke("Products_RetrieveAll", New Object() {AssemblySecurityKey})
            ' The elements come back as plain Object. The array is not narrowed to a product type,
            ' so each element must be cast by the caller.
            Return CType(results(0),Object())
        End Function
        
        Public Function BeginProducts_RetrieveAll(ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element array still has to be an Object array, because BeginInvoke takes its
            ' parameters as Object().
            Return Me.BeginInvoke("Products_RetrieveAll", New Object() {AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndProducts_RetrieveAll(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' If the reply carries no array, the cast yields Nothing, and a For Each over that
            ' result throws NullReferenceException. Callers must therefore handle Nothing
            ' separately from an empty array.
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub Products_RetrieveAllAsync(ByVal AssemblySecurityKey As String)
            ' Calls made through this overload all report Nothing as UserState, so overlapping
            ' list requests cannot be told apart in the handler.
            Me.Products_RetrieveAllAsync(AssemblySecurityKey, Nothing)
        End Sub
        
        Public Overloads Sub Products_RetrieveAllAsync(ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.Products_RetrieveAllOperationCompleted Is Nothing) Then
                Me.Products_RetrieveAllOperationCompleted = AddressOf Me.OnProducts_RetrieveAllOperationCompleted
            End If
            ' Only the key is packed. The lazily created delegate above is shared by every
            ' RetrieveAll request made on this proxy.
            Me.InvokeAsync("Products_RetrieveAll", New Object() {AssemblySecurityKey}, Me.Products_RetrieveAllOperationCompleted, userState)
        End Sub
        
        Private Sub OnProducts_RetrieveAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.Products_RetrieveAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers of Products_RetrieveAllCompleted receive the list inside the Results
                ' array, with the same untyped elements that callers of the blocking form get.
                RaiseEvent Products_RetrieveAllCompleted(Me, New Products_RetrieveAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The product GUID is passed as a String, so its format is whatever the caller supplies.
        ''' The proxy does not parse or check it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Products_getVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_getVersion(ByVal ProductGUID As String) As String
            ' Only the product GUID is sent here; no AssemblySecurityKey goes with it. The same is
            ' true for Products_getUpdateInfo.
            Dim results() As Object = Me.Invoke("Products_getVersion", New Object() {ProductGUID})
            ' A missing version string is returned as Nothing, not as an empty string. Callers
            ' comparing versions must handle both.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginProducts_getVersion(ByVal ProductGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Unlike the Async form, BeginInvoke does not post the callback through a
            ' SynchronizationContext. The callback may run on a worker thread, so it must not
            ' touch Windows Forms controls directly.
            Return Me.BeginInvoke("Products_getVersion", New Object() {ProductGUID}, callback, asyncState)
        End Function
        
        Public Function EndProducts_getVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The End form converts the result the same way as the blocking form, so an absent
            ' version also comes back as Nothing here.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Products_getVersionAsync(ByVal ProductGUID As String)
            ' This overload forwards with Nothing as userState, so the event cannot say which GUID
            ' a given reply belongs to. Callers querying several products at once need the
            ' overload that takes userState.
            Me.Products_getVersionAsync(ProductGUID, Nothing)
        End Sub
        
        Public Overloads Sub Products_getVersionAsync(ByVal ProductGUID As String, ByVal userState As Object)
            If (Me.Products_getVersionOperationCompleted Is Nothing) Then
                Me.Products_getVersionOperationCompleted = AddressOf Me.OnProducts_getVersionOperationCompleted
            End If
            ' The single GUID goes in a one-element array. The reply reaches
            ' Products_getVersionCompleted through the shared delegate field set above.
            Me.InvokeAsync("Products_getVersion", New Object() {ProductGUID}, Me.Products_getVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnProducts_getVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.Products_getVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The version string sits at index 0 of the Results array handed to the event
                ' arguments.
                RaiseEvent Products_getVersionCompleted(Me, New Products_getVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Products_getUpdateInfo has the same shape as Products_getVersion: a single GUID argument
        ''' and a String result. Only the operation name that selects the server method differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Products_getUpdateInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_getUpdateInfo(ByVal ProductGUID As String) As String
            Dim results() As Object = Me.Invoke("Products_getUpdateInfo", New Object() {ProductGUID})
            ' The version and its update text come from two separate requests. A caller that
            ' combines them could see values from different moments if the product is edited in
            ' between.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginProducts_getUpdateInfo(ByVal ProductGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the GUID is packed, in the same one-element layout as the blocking form.
            Return Me.BeginInvoke("Products_getUpdateInfo", New Object() {ProductGUID}, callback, asyncState)
        End Function
        
        Public Function EndProducts_getUpdateInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' An empty reply becomes Nothing here as well, so callers that show the text must
            ' guard against Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Products_getUpdateInfoAsync(ByVal ProductGUID As String)
            ' Forwards with Nothing as userState, like the other short Async overloads.
            Me.Products_getUpdateInfoAsync(ProductGUID, Nothing)
        End Sub
        
        Public Overloads Sub Products_getUpdateInfoAsync(ByVal ProductGUID As String, ByVal userState As Object)
            If (Me.Products_getUpdateInfoOperationCompleted Is Nothing) Then
                Me.Products_getUpdateInfoOperationCompleted = AddressOf Me.OnProducts_getUpdateInfoOperationCompleted
            End If
            ' The handler for this operation is created on first use and then reused by every
            ' later update-info request on this proxy.
            Me.InvokeAsync("Products_getUpdateInfo", New Object() {ProductGUID}, Me.Products_getUpdateInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnProducts_getUpdateInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.Products_getUpdateInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through, so a failed lookup shows up on the event
                ' arguments and not as an exception.
                RaiseEvent Products_getUpdateInfoCompleted(Me, New Products_getUpdateInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Products_Edit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_Edit(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String) As String
            ' Products_Edit takes the same five arguments in the same order as Products_Create.
            ' Code that builds one call can feed the other, provided that order is kept.
            Dim results() As Object = Me.Invoke("Products_Edit", New Object() {ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey})
            ' Products_Edit returns a String, while Products_Create returns a TheServiceResponse.
            ' Callers cannot handle the two replies the same way.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginProducts_Edit(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The GUID goes first here, just as in Products_Create and in the blocking Edit call.
            Return Me.BeginInvoke("Products_Edit", New Object() {ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndProducts_Edit(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Nothing stays Nothing in this String cast. The Boolean and Double operations differ:
            ' there an empty result becomes False or 0.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Products_EditAsync(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String)
            ' Nothing is forwarded as userState, so overlapping edits reported through
            ' Products_EditCompleted cannot be told apart.
            Me.Products_EditAsync(ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey, Nothing)
        End Sub
        
        Public Overloads Sub Products_EditAsync(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.Products_EditOperationCompleted Is Nothing) Then
                Me.Products_EditOperationCompleted = AddressOf Me.OnProducts_EditOperationCompleted
            End If
            ' The argument order must match the blocking form, because the server receives the
            ' elements by the names taken from the attributed method.
            Me.InvokeAsync("Products_Edit", New Object() {ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey}, Me.Products_EditOperationCompleted, userState)
        End Sub
        
        Private Sub OnProducts_EditOperationCompleted(ByVal arg As Object)
            If (Not (Me.Products_EditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String reply travels inside the Results array, at index 0.
                RaiseEvent Products_EditCompleted(Me, New Products_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is spelled LicencePackageName here but LicensePackageName in
        ''' Pricing_CreateQuote. Since each element takes its parameter's name, the two operations
        ''' send the package under differently spelled element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Pricing_GetLicensePrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Pricing_GetLicensePrice(ByVal Product As String, ByVal LicencePackageName As String, ByVal AssemblySecurityKey As String) As Double
            ' The arguments are packed as product, package name, then key, matching the parameter
            ' order above.
            Dim results() As Object = Me.Invoke("Pricing_GetLicensePrice", New Object() {Product, LicencePackageName, AssemblySecurityKey})
            ' CType of Nothing to Double gives 0. A missing price therefore cannot be told apart
            ' from a price of zero.
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginPricing_GetLicensePrice(ByVal Product As String, ByVal LicencePackageName As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same three arguments are packed in the same order as the blocking form.
            Return Me.BeginInvoke("Pricing_GetLicensePrice", New Object() {Product, LicencePackageName, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndPricing_GetLicensePrice(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The conversion matches the blocking form: a reply of 49.5 unboxes to 49.5, and an
            ' empty one to 0.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub Pricing_GetLicensePriceAsync(ByVal Product As String, ByVal LicencePackageName As String, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as userState. A handler asking for several packages at once
            ' cannot then match each price to its package.
            Me.Pricing_GetLicensePriceAsync(Product, LicencePackageName, AssemblySecurityKey, Nothing)
        End Sub
        
        Public Overloads Sub Pricing_GetLicensePriceAsync(ByVal Product As String, ByVal LicencePackageName As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.Pricing_GetLicensePriceOperationCompleted Is Nothing) Then
                Me.Pricing_GetLicensePriceOperationCompleted = AddressOf Me.OnPricing_GetLicensePriceOperationCompleted
            End If
            ' The reply reaches Pricing_GetLicensePriceCompleted through the delegate field that
            ' is set up lazily above.
            Me.InvokeAsync("Pricing_GetLicensePrice", New Object() {Product, LicencePackageName, AssemblySecurityKey}, Me.Pricing_GetLicensePriceOperationCompleted, userState)
        End Sub
        
        Private Sub OnPricing_GetLicensePriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.Pricing_GetLicensePriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The price at index 0 of Results is still boxed when it reaches the event
                ' arguments.
                RaiseEvent Pricing_GetLicensePriceCompleted(Me, New Pricing_GetLicensePriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The quote carries whatever price the caller passes. The proxy does not fetch it from
        ''' Pricing_GetLicensePrice, so a caller wanting the listed price must look it up first and
        ''' pass it in.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Pricing_CreateQuote", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Pricing_CreateQuote(ByVal Product As String, ByVal LicensePackageName As String, ByVal Price As Double, ByVal Description As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Price is boxed into the argument array as a Double and is written in XML number
            ' form. Fractions such as 19.99 are sent in binary floating-point form and are not
            ' rounded first.
            Dim results() As Object = Me.Invoke("Pricing_CreateQuote", New Object() {Product, LicensePackageName, Price, Description, AssemblySecurityKey})
            ' The server's answer is returned unchanged, and as with the other Boolean operations,
            ' an empty result reads as False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginPricing_CreateQuote(ByVal Product As String, ByVal LicensePackageName As String, ByVal Price As Double, ByVal Description As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Double is boxed at this point, so later changes to the caller's variable do not
            ' alter the value that is sent.
            Return Me.BeginInvoke("Pricing_CreateQuote", New Object() {Product, LicensePackageName, Price, Description, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndPricing_CreateQuote(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The End form repeats the blocking form's Boolean cast, so both styles report the
            ' same outcome.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub Pricing_CreateQuoteAsync(ByVal Product As String, ByVal LicensePackageName As String, ByVal Price As Double, ByVal Description As String, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as userState, like the other short overloads.
            Me.Pricing_CreateQuoteAsync(Product, LicensePackageName, Price, Description, AssemblySecurityKey, Nothing)
        End Sub
        
        Public Overloads Sub Pricing_CreateQuoteAsync(ByVal Product As String, ByVal LicensePackageName As String, ByVal Price As Double, ByVal Description As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.Pricing_CreateQuoteOperationCompleted Is Nothing) Then
                Me.Pricing_CreateQuoteOperationCompleted = AddressOf Me.OnPricing_CreateQuoteOperationCompleted
            End If
            ' The argument order must match the other two forms, with the price third.
            Me.InvokeAsync("Pricing_CreateQuote", New Object() {Product, LicensePackageName, Price, Description, AssemblySecurityKey}, Me.Pricing_CreateQuoteOperationCompleted, userState)
        End Sub
        
        Private Sub OnPricing_CreateQuoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.Pricing_CreateQuoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed quote shows up in the Error property of the event arguments, while a
                ' refused one shows up as a False result.
                RaiseEvent Pricing_CreateQuoteCompleted(Me, New Pricing_CreateQuoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The declared return type Object leaves the shape of the package list entirely to the
        ''' caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Pricing_GetPackages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Pricing_GetPackages(ByVal Product As String, ByVal AssemblySecurityKey As String) As Object
            Dim results() As Object = Me.Invoke("Pricing_GetPackages", New Object() {Product, AssemblySecurityKey})
            ' Unlike the other operations, the result is passed through without a cast. Callers
            ' must check its runtime type themselves before using it.
            Return results(0)
        End Function
        
        Public Function BeginPricing_GetPackages(ByVal Product As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The product and the key are packed in the same order as the blocking form.
            Return Me.BeginInvoke("Pricing_GetPackages", New Object() {Product, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndPricing_GetPackages(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The End form also returns element 0 without any cast, matching the blocking form.
            Return results(0)
        End Function
        
        Public Overloads Sub Pricing_GetPackagesAsync(ByVal Product As String, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as userState.
            Me.Pricing_GetPackagesAsync(Product, AssemblySecurityKey, Nothing)
        End Sub
        
        Public Overloads Sub Pricing_GetPackagesAsync(ByVal Product As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.Pricing_GetPackagesOperationCompleted Is Nothing) Then
                Me.Pricing_GetPackagesOperationCompleted = AddressOf Me.OnPricing_GetPackagesOperationCompleted
            End If
            ' The uncast package result reaches the handler through the delegate created here on
            ' first use.
            Me.InvokeAsync("Pricing_GetPackages", New Object() {Product, AssemblySecurityKey}, Me.Pricing_GetPackagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnPricing_GetPackagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.Pricing_GetPackagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the same untyped value as callers of the blocking form, wrapped in
                ' the Results array.
                RaiseEvent Pricing_GetPackagesCompleted(Me, New Pricing_GetPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' KnowledgeBase_Create sends eight arguments. Type is the only one that is not a String,
        ''' so it is the only element written as an XML integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_Create", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Create(ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String) As Boolean
            ' DatePublished is sent exactly as the caller formats it. Type is sent as a plain
            ' integer, so the caller must keep to whatever values and date format the server
            ' expects.
            Dim results() As Object = Me.Invoke("KnowledgeBase_Create", New Object() {Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey})
            ' A result of True from the server is returned as True. An empty result reads as
            ' False, the same as a refusal.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginKnowledgeBase_Create(ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form packs its arguments in the same order as the blocking call. Any
            ' change to one argument list must be made in all three forms of the operation.
            Return Me.BeginInvoke("KnowledgeBase_Create", New Object() {Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndKnowledgeBase_Create(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The End form casts the same way as the blocking form, so both styles report the same
            ' outcome.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub KnowledgeBase_CreateAsync(ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as userState, so a handler cannot tell which entry a
            ' completion belongs to.
            Me.KnowledgeBase_CreateAsync(Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey, Nothing)
        End Sub
        
        Public Overloads Sub KnowledgeBase_CreateAsync(ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The completion delegate for knowledge-base entries is created on the first Async
            ' call and reused for every later one on this proxy.
            If (Me.KnowledgeBase_CreateOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_CreateOperationCompleted = AddressOf Me.OnKnowledgeBase_CreateOperationCompleted
            End If
            ' The argument array matches the blocking and Begin forms element for element. The
            ' reply comes back through KnowledgeBase_CreateOperationCompleted.
            Me.InvokeAsync("KnowledgeBase_Create", New Object() {Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey}, Me.KnowledgeBase_CreateOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
