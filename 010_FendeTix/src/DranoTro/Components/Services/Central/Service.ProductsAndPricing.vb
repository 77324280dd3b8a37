' Calls remote SOAP operations for promotional codes, products, problem reports and license
' pricing over HTTP, through the SoapHttpClientProtocol base class. Each operation can be reached
' in up to three ways, and each way sends the same positional argument array under the same
' operation name. The first is a blocking call that returns the first result element. The second
' is a Begin/End pair built on IAsyncResult. The third is an event-based Async call, which lazily
' stores one completion delegate per operation in a field and hands it to InvokeAsync; that
' delegate turns the completion data into an operation-specific event. The method that carries the
' SoapDocumentMethodAttribute supplies the wire metadata that the other shapes reuse by operation
' name.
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
        Public Overloads Sub PromotionalCode_GetAllAsync(ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The completion delegate is created on the first event-based call and then kept in
            ' the field, so later calls reuse one delegate instead of allocating a new one each
            ' time.
            If (Me.PromotionalCode_GetAllOperationCompleted Is Nothing) Then
                ' The field holds a SendOrPostCallback, the delegate type InvokeAsync expects. The
                ' base class posts it through the synchronization context captured at call time,
                ' so a handler attached from a UI thread runs back on that thread.
                Me.PromotionalCode_GetAllOperationCompleted = AddressOf Me.OnPromotionalCode_GetAllOperationCompleted
            End If
            ' The single-element array must match, by position, the parameters of the attributed
            ' operation of the same name. A distinct userState lets the caller tell concurrent
            ' calls apart and cancel one with CancelAsync.
            Me.InvokeAsync("PromotionalCode_GetAll", New Object() {AssemblySecurityKey}, Me.PromotionalCode_GetAllOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class invokes this when the request finishes, whether it succeeded, faulted or
        ''' was cancelled; arg carries the outcome.
        ''' </summary>
        Private Sub OnPromotionalCode_GetAllOperationCompleted(ByVal arg As Object)
            ' The test reads the hidden backing field of the event, so no event arguments are
            ' built when nobody has subscribed.
            If (Not (Me.PromotionalCode_GetAllCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs, which is why
                ' this cast is expected to hold.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. A handler
                ' should check Error and Cancelled before it relies on Results, because a faulted
                ' call carries an exception rather than a usable answer.
                RaiseEvent PromotionalCode_GetAllCompleted(Me, New PromotionalCode_GetAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PromotionalCode_Edit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PromotionalCode_Edit(ByVal ID As Integer, ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String) As Boolean
            ' Invoke blocks until the response arrives; a SOAP fault surfaces as a thrown
            ' exception. With Wrapped style the arguments become child elements named after the
            ' parameters, so renaming ID or PercentOff changes the XML sent. Reordering the array
            ' breaks the pairing with those names.
            Dim results() As Object = Me.Invoke("PromotionalCode_Edit", New Object() {ID, Name, Description, PercentOff, AssemblySecurityKey})
            ' The return value is element 0 of the results; the Boolean cast unwraps the server's
            ' answer to the edit.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginPromotionalCode_Edit(ByVal ID As Integer, ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns immediately. The caller must later pass the returned IAsyncResult to
            ' EndPromotionalCode_Edit, either from the callback or after polling, to get the
            ' result or the exception.
            Return Me.BeginInvoke("PromotionalCode_Edit", New Object() {ID, Name, Description, PercentOff, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPromotionalCode_Edit(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke waits if the call is still running and rethrows any failure from the
            ' request. It accepts only the IAsyncResult produced by the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same extraction as the blocking call, so all shapes of this operation return
            ' identical values for identical responses.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_EditAsync(ByVal ID As Integer, ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as userState, meaning the caller does not need to tell this
            ' call apart from others when the completion event fires.
            Me.PromotionalCode_EditAsync(ID, Name, Description, PercentOff, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PromotionalCode_EditAsync(ByVal ID As Integer, ByVal Name As String, ByVal Description As String, ByVal PercentOff As Double, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Lazily wires the edit-specific completion delegate, the same once-per-instance
            ' pattern used for every operation here.
            If (Me.PromotionalCode_EditOperationCompleted Is Nothing) Then
                Me.PromotionalCode_EditOperationCompleted = AddressOf Me.OnPromotionalCode_EditOperationCompleted
            End If
            ' The argument order ID, Name, Description, PercentOff, AssemblySecurityKey is
            ' repeated in all three call shapes. Changing one without the others would send
            ' misaligned values.
            Me.InvokeAsync("PromotionalCode_Edit", New Object() {ID, Name, Description, PercentOff, AssemblySecurityKey}, Me.PromotionalCode_EditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base-class completion into the PromotionalCode_EditCompleted event.
        ''' </summary>
        Private Sub OnPromotionalCode_EditOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when no handler is attached.
            If (Not (Me.PromotionalCode_EditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments receive the raw results array; the Boolean is taken
                ' from element 0 of it.
                RaiseEvent PromotionalCode_EditCompleted(Me, New PromotionalCode_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Products_SubmitRequestOrDefect", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_SubmitRequestOrDefect(ByVal Summary As String, ByVal Description As String, ByVal OperatingSystem As String, ByVal Product As String, ByVal Type As String, ByVal Email As String, ByVal PhoneNumber As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Eight strings go out as one wrapped request; for example, Email and PhoneNumber
            ' travel as the sixth and seventh child elements. Passing Nothing for any of them is
            ' left to the serializer and the server to interpret.
            Dim results() As Object = Me.Invoke("Products_SubmitRequestOrDefect", New Object() {Summary, Description, OperatingSystem, Product, Type, Email, PhoneNumber, AssemblySecurityKey})
            ' A False reply is a normal return value, not an exception. Only transport errors and
            ' SOAP faults throw here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginProducts_SubmitRequestOrDefect(ByVal Summary As String, ByVal Description As String, ByVal OperatingSystem As String, ByVal Product As String, ByVal Type As String, ByVal Email As String, ByVal PhoneNumber As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same eight values as the blocking form, followed by the callback and the
            ' state object, which come back through the IAsyncResult.
            Return Me.BeginInvoke("Products_SubmitRequestOrDefect", New Object() {Summary, Description, OperatingSystem, Product, Type, Email, PhoneNumber, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProducts_SubmitRequestOrDefect(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Blocks until the submission completes if the callback has not fired yet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Products_SubmitRequestOrDefectAsync(ByVal Summary As String, ByVal Description As String, ByVal OperatingSystem As String, ByVal Product As String, ByVal Type As String, ByVal Email As String, ByVal PhoneNumber As String, ByVal AssemblySecurityKey As String)
            ' Convenience overload with no userState, forwarding to the full overload.
            Me.Products_SubmitRequestOrDefectAsync(Summary, Description, OperatingSystem, Product, Type, Email, PhoneNumber, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Products_SubmitRequestOrDefectAsync(ByVal Summary As String, ByVal Description As String, ByVal OperatingSystem As String, ByVal Product As String, ByVal Type As String, ByVal Email As String, ByVal PhoneNumber As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The first call stores the delegate; each subsequent submission reuses it.
            If (Me.Products_SubmitRequestOrDefectOperationCompleted Is Nothing) Then
                Me.Products_SubmitRequestOrDefectOperationCompleted = AddressOf Me.OnProducts_SubmitRequestOrDefectOperationCompleted
            End If
            ' The userState given here reappears on the completion event, which is the only way to
            ' match a completion to this particular submission.
            Me.InvokeAsync("Products_SubmitRequestOrDefect", New Object() {Summary, Description, OperatingSystem, Product, Type, Email, PhoneNumber, AssemblySecurityKey}, Me.Products_SubmitRequestOrDefectOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Products_SubmitRequestOrDefectCompleted with the outcome of the submission.
        ''' </summary>
        Private Sub OnProducts_SubmitRequestOrDefectOperationCompleted(ByVal arg As Object)
            ' Does nothing when no listener is attached; the result of that call is then
            ' discarded.
            If (Not (Me.Products_SubmitRequestOrDefectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Products_SubmitRequestOrDefectCompleted(Me, New Products_SubmitRequestOrDefectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Products_Create", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_Create(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String) As TheServiceResponse
            ' Unlike most calls here, the reply is a TheServiceResponse object built by the XML
            ' serializer from the response body, not a primitive type.
            Dim results() As Object = Me.Invoke("Products_Create", New Object() {ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey})
            ' The cast succeeds only if the serializer mapped element 0 to TheServiceResponse; a
            ' mismatch would throw InvalidCastException.
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginProducts_Create(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same five values as the blocking create, so a GUID sent through this path
            ' produces the same request message.
            Return Me.BeginInvoke("Products_Create", New Object() {ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProducts_Create(ByVal asyncResult As System.IAsyncResult) As TheServiceResponse
            ' The result is unwrapped in the same way as the blocking create, with the
            ' TheServiceResponse cast applied to element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Products_CreateAsync(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String)
            ' Forwards with no userState, so completions of overlapping creates cannot be told
            ' apart by state.
            Me.Products_CreateAsync(ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Products_CreateAsync(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Lazy creation keeps one delegate per proxy instance for create completions.
            If (Me.Products_CreateOperationCompleted Is Nothing) Then
                Me.Products_CreateOperationCompleted = AddressOf Me.OnProducts_CreateOperationCompleted
            End If
            ' Starts the create without blocking; the outcome arrives only through the
            ' Products_CreateCompleted event.
            Me.InvokeAsync("Products_Create", New Object() {ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey}, Me.Products_CreateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion hook for create calls made through the event-based path.
        ''' </summary>
        Private Sub OnProducts_CreateOperationCompleted(ByVal arg As Object)
            ' Without subscribers the response is dropped, and there is no other way to read it on
            ' this path.
            If (Not (Me.Products_CreateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Products_CreateCompleted(Me, New Products_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Products_RetrieveAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_RetrieveAll(ByVal AssemblySecurityKey As String) As Object()
            ' Only the key is sent; the server decides which products to return.
            Dim results() As Object = Me.Invoke("Products_RetrieveAll", New Object() {AssemblySecurityKey})
            ' The reply is expected to deserialize as an object array; each element's type depends
            ' on how the serializer maps it. An empty array is a valid result.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginProducts_RetrieveAll(ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult must be kept and passed to EndProducts_RetrieveAll.
            Return Me.BeginInvoke("Products_RetrieveAll", New Object() {AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProducts_RetrieveAll(ByVal asyncResult As System.IAsyncResult) As Object()
            ' Rethrows any failure that happened while the request ran in the background.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Applies the same Object() cast as the blocking call.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Products_RetrieveAllAsync(ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as state, so handlers cannot tell overlapping retrievals
            ' apart.
            Me.Products_RetrieveAllAsync(AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Products_RetrieveAllAsync(ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Creates the retrieval completion delegate on first use.
            If (Me.Products_RetrieveAllOperationCompleted Is Nothing) Then
                Me.Products_RetrieveAllOperationCompleted = AddressOf Me.OnProducts_RetrieveAllOperationCompleted
            End If
            ' The retrieved array is delivered later inside
            ' Products_RetrieveAllCompletedEventArgs.
            Me.InvokeAsync("Products_RetrieveAll", New Object() {AssemblySecurityKey}, Me.Products_RetrieveAllOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Maps the base-class completion to the Products_RetrieveAllCompleted event.
        ''' </summary>
        Private Sub OnProducts_RetrieveAllOperationCompleted(ByVal arg As Object)
            ' Avoids constructing event arguments when no handler is attached.
            If (Not (Me.Products_RetrieveAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Products_RetrieveAllCompleted(Me, New Products_RetrieveAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Products_getVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_getVersion(ByVal ProductGUID As String) As String
            ' Unlike the edit and create calls, this request sends only the product GUID and no
            ' AssemblySecurityKey.
            Dim results() As Object = Me.Invoke("Products_getVersion", New Object() {ProductGUID})
            ' The version comes back as text, so any comparison of versions is left to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginProducts_getVersion(ByVal ProductGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of the version query; the result is read through
            ' EndProducts_getVersion.
            Return Me.BeginInvoke("Products_getVersion", New Object() {ProductGUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProducts_getVersion(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the version query to finish and unwraps the string in element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Products_getVersionAsync(ByVal ProductGUID As String)
            ' Uses no userState when forwarding to the full overload.
            Me.Products_getVersionAsync(ProductGUID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Products_getVersionAsync(ByVal ProductGUID As String, ByVal userState As Object)
            ' Lazily attaches the version-query completion delegate.
            If (Me.Products_getVersionOperationCompleted Is Nothing) Then
                Me.Products_getVersionOperationCompleted = AddressOf Me.OnProducts_getVersionOperationCompleted
            End If
            ' Only one argument is sent, so the array has a single element to match the
            ' operation's single parameter.
            Me.InvokeAsync("Products_getVersion", New Object() {ProductGUID}, Me.Products_getVersionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Products_getVersionCompleted once the query ends.
        ''' </summary>
        Private Sub OnProducts_getVersionOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the event arguments are not built.
            If (Not (Me.Products_getVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Products_getVersionCompleted(Me, New Products_getVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Products_getUpdateInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_getUpdateInfo(ByVal ProductGUID As String) As String
            ' Sends the GUID alone and returns the server's update information as a string.
            Dim results() As Object = Me.Invoke("Products_getUpdateInfo", New Object() {ProductGUID})
            ' The update information is returned as the raw string with no parsing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginProducts_getUpdateInfo(ByVal ProductGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the update-info query; the callback receives the IAsyncResult to pass to the
            ' End method.
            Return Me.BeginInvoke("Products_getUpdateInfo", New Object() {ProductGUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProducts_getUpdateInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Cast mirrors the blocking form so both paths yield the same string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Products_getUpdateInfoAsync(ByVal ProductGUID As String)
            ' Forwards without a userState.
            Me.Products_getUpdateInfoAsync(ProductGUID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Products_getUpdateInfoAsync(ByVal ProductGUID As String, ByVal userState As Object)
            ' Wires the update-info completion delegate the first time this path is used.
            If (Me.Products_getUpdateInfoOperationCompleted Is Nothing) Then
                Me.Products_getUpdateInfoOperationCompleted = AddressOf Me.OnProducts_getUpdateInfoOperationCompleted
            End If
            ' The GUID is the only value the server receives for this query.
            Me.InvokeAsync("Products_getUpdateInfo", New Object() {ProductGUID}, Me.Products_getUpdateInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base-class completion into the Products_getUpdateInfoCompleted event.
        ''' </summary>
        Private Sub OnProducts_getUpdateInfoOperationCompleted(ByVal arg As Object)
            ' Skips all work when the event has no subscribers.
            If (Not (Me.Products_getUpdateInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Products_getUpdateInfoCompleted(Me, New Products_getUpdateInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Products_Edit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_Edit(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String) As String
            ' Takes the same five values in the same order as Products_Create, but the reply is a
            ' plain string rather than TheServiceResponse.
            Dim results() As Object = Me.Invoke("Products_Edit", New Object() {ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey})
            ' Element 0 is cast to String, so the caller gets whatever text the server returned
            ' for the edit.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginProducts_Edit(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument order as the blocking edit, so both paths build identical requests.
            Return Me.BeginInvoke("Products_Edit", New Object() {ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProducts_Edit(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the asynchronous edit and rethrows any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Products_EditAsync(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as state.
            Me.Products_EditAsync(ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Products_EditAsync(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductVersion As String, ByVal ProductUpdateInfo As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Keeps a single edit completion delegate per proxy instance.
            If (Me.Products_EditOperationCompleted Is Nothing) Then
                Me.Products_EditOperationCompleted = AddressOf Me.OnProducts_EditOperationCompleted
            End If
            ' The edit's string result is delivered later through Products_EditCompleted.
            Me.InvokeAsync("Products_Edit", New Object() {ProductGUID, ProductName, ProductVersion, ProductUpdateInfo, AssemblySecurityKey}, Me.Products_EditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion hook for asynchronous product edits.
        ''' </summary>
        Private Sub OnProducts_EditOperationCompleted(ByVal arg As Object)
            ' No event arguments are built when nobody is listening.
            If (Not (Me.Products_EditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Products_EditCompleted(Me, New Products_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Pricing_GetLicensePrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Pricing_GetLicensePrice(ByVal Product As String, ByVal LicencePackageName As String, ByVal AssemblySecurityKey As String) As Double
            ' The parameter is named LicencePackageName, and with wrapped literal style that
            ' spelling becomes the element name sent. Pricing_CreateQuote uses LicensePackageName,
            ' so the two operations differ on the wire.
            Dim results() As Object = Me.Invoke("Pricing_GetLicensePrice", New Object() {Product, LicencePackageName, AssemblySecurityKey})
            ' The price comes back as a Double, so values such as 19.99 may not be represented
            ' exactly and should be rounded before display.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Function BeginPricing_GetLicensePrice(ByVal Product As String, ByVal LicencePackageName As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous price query sends the same three values.
            Return Me.BeginInvoke("Pricing_GetLicensePrice", New Object() {Product, LicencePackageName, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPricing_GetLicensePrice(ByVal asyncResult As System.IAsyncResult) As Double
            ' Waits for completion, rethrows any error, then casts element 0 to Double as in the
            ' blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Pricing_GetLicensePriceAsync(ByVal Product As String, ByVal LicencePackageName As String, ByVal AssemblySecurityKey As String)
            ' Forwards with no userState.
            Me.Pricing_GetLicensePriceAsync(Product, LicencePackageName, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Pricing_GetLicensePriceAsync(ByVal Product As String, ByVal LicencePackageName As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Lazily wires the price-query completion delegate.
            If (Me.Pricing_GetLicensePriceOperationCompleted Is Nothing) Then
                Me.Pricing_GetLicensePriceOperationCompleted = AddressOf Me.OnPricing_GetLicensePriceOperationCompleted
            End If
            ' The price is delivered later in Pricing_GetLicensePriceCompletedEventArgs.
            Me.InvokeAsync("Pricing_GetLicensePrice", New Object() {Product, LicencePackageName, AssemblySecurityKey}, Me.Pricing_GetLicensePriceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Pricing_GetLicensePriceCompleted when the query finishes.
        ''' </summary>
        Private Sub OnPricing_GetLicensePriceOperationCompleted(ByVal arg As Object)
            ' When the event has no handlers, the price reply is discarded.
            If (Not (Me.Pricing_GetLicensePriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Pricing_GetLicensePriceCompleted(Me, New Pricing_GetLicensePriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Pricing_CreateQuote", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Pricing_CreateQuote(ByVal Product As String, ByVal LicensePackageName As String, ByVal Price As Double, ByVal Description As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Price and Description travel in third and fourth position. For example, a call with
            ' Price 49.5 sends that double between the package name and the description.
            Dim results() As Object = Me.Invoke("Pricing_CreateQuote", New Object() {Product, LicensePackageName, Price, Description, AssemblySecurityKey})
            ' True or False reports the server's answer for the quote; failures of the call itself
            ' throw instead.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginPricing_CreateQuote(ByVal Product As String, ByVal LicensePackageName As String, ByVal Price As Double, ByVal Description As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts quote creation without waiting, keeping the same five-value order.
            Return Me.BeginInvoke("Pricing_CreateQuote", New Object() {Product, LicensePackageName, Price, Description, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPricing_CreateQuote(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Completes the quote call and unwraps its Boolean answer.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Pricing_CreateQuoteAsync(ByVal Product As String, ByVal LicensePackageName As String, ByVal Price As Double, ByVal Description As String, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as state.
            Me.Pricing_CreateQuoteAsync(Product, LicensePackageName, Price, Description, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Pricing_CreateQuoteAsync(ByVal Product As String, ByVal LicensePackageName As String, ByVal Price As Double, ByVal Description As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Creates the quote completion delegate on the first event-based call.
            If (Me.Pricing_CreateQuoteOperationCompleted Is Nothing) Then
                Me.Pricing_CreateQuoteOperationCompleted = AddressOf Me.OnPricing_CreateQuoteOperationCompleted
            End If
            ' The Boolean answer reaches the caller only through Pricing_CreateQuoteCompleted.
            Me.InvokeAsync("Pricing_CreateQuote", New Object() {Product, LicensePackageName, Price, Description, AssemblySecurityKey}, Me.Pricing_CreateQuoteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion hook for asynchronous quote creation.
        ''' </summary>
        Private Sub OnPricing_CreateQuoteOperationCompleted(ByVal arg As Object)
            ' Event arguments are created only when a handler exists.
            If (Not (Me.Pricing_CreateQuoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Pricing_CreateQuoteCompleted(Me, New Pricing_CreateQuoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Pricing_GetPackages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Pricing_GetPackages(ByVal Product As String, ByVal AssemblySecurityKey As String) As Object
            ' The reply is returned with no cast, so callers receive whatever object the
            ' serializer produced and must test its type themselves.
            Dim results() As Object = Me.Invoke("Pricing_GetPackages", New Object() {Product, AssemblySecurityKey})
            ' Element 0 is returned as is, and that can be Nothing if the response carried no
            ' value.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginPricing_GetPackages(ByVal Product As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous package query with the same two arguments.
            Return Me.BeginInvoke("Pricing_GetPackages", New Object() {Product, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPricing_GetPackages(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Like the blocking form, returns the untyped first result.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Pricing_GetPackagesAsync(ByVal Product As String, ByVal AssemblySecurityKey As String)
            ' Forwards with Nothing as userState to the overload that also takes a state object.
            Me.Pricing_GetPackagesAsync(Product, AssemblySecurityKey, Nothing)
        End Sub
        
    End Class
    
End Namespace
