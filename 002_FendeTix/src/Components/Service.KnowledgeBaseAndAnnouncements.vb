' Client proxy calls for the knowledge base and announcements operations of a SOAP web service,
' built on SoapHttpClientProtocol. Each remote operation is offered in three forms. A blocking
' call uses Invoke and returns the first element of the reply array. A Begin/End pair wraps
' BeginInvoke and EndInvoke. An event-driven Async call finishes in a private handler that wraps
' the outcome in a typed event-args object and raises the matching Completed event. All three
' forms send the same operation name string and an object array in the method's parameter order,
' with AssemblySecurityKey last in each array.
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
        Private Sub OnKnowledgeBase_CreateOperationCompleted(ByVal arg As Object)
            ' Runs when an asynchronous KnowledgeBase_Create call finishes. The event's backing
            ' field stays Nothing while no handler is attached, so with no subscribers the result
            ' is dropped without building any event args.
            If (Not (Me.KnowledgeBase_CreateCompletedEvent) Is Nothing) Then
                ' The base class passes the callback a plain Object. Here it is the
                ' InvokeCompletedEventArgs for this call, which carries the deserialized results
                ' array, any error, the cancel flag and the userState given when the call started.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array goes into the typed args, together with Error. Error is
                ' non-Nothing when the call failed, so a handler has to look at it before it
                ' trusts any result.
                RaiseEvent KnowledgeBase_CreateCompleted(Me, New KnowledgeBase_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_Get", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Get(ByVal ID As Integer, ByVal AssemblySecurityKey As String) As Object
            ' Invoke sends the request and blocks until the reply arrives. The string must equal
            ' this method's own name, because the base class finds the SOAP settings in the
            ' attribute above by that name. The array is serialized in order into the wrapped
            ' request element, so its order must match the parameter list. A SOAP fault or
            ' transport failure surfaces here as an exception.
            Dim results() As Object = Me.Invoke("KnowledgeBase_Get", New Object() {ID, AssemblySecurityKey})
            ' Element 0 holds the operation's return value. It is returned as Object with no cast,
            ' so the caller has to inspect or cast whatever the XML serializer produced.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_Get(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same KnowledgeBase_Get request without blocking. The callback fires when
            ' the reply arrives, and asyncState is carried in the returned IAsyncResult. The
            ' result can only be read by passing that IAsyncResult to EndKnowledgeBase_Get.
            Return Me.BeginInvoke("KnowledgeBase_Get", New Object() {ID, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_Get(ByVal asyncResult As System.IAsyncResult) As Object
            ' EndInvoke waits if the call is still running. Any error from the call is rethrown
            ' here, not in the Begin method, so try/catch belongs around this line.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As with the blocking form, element 0 is returned uncast as Object.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String)
            ' Convenience overload that passes Nothing as userState. With this overload,
            ' completion handlers cannot tell overlapping KnowledgeBase_Get calls apart by their
            ' state.
            Me.KnowledgeBase_GetAsync(ID, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The completion delegate is created on first use and kept in the field. Every later
            ' KnowledgeBase_GetAsync call reuses that one delegate instance.
            If (Me.KnowledgeBase_GetOperationCompleted Is Nothing) Then
                ' Points the delegate at the private handler below, which turns the raw completion
                ' into the typed KnowledgeBase_GetCompleted event.
                Me.KnowledgeBase_GetOperationCompleted = AddressOf Me.OnKnowledgeBase_GetOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, the base class posts the cached
            ' delegate to the synchronization context captured when this call started, for example
            ' a UI thread, and the Completed event is raised there.
            Me.InvokeAsync("KnowledgeBase_Get", New Object() {ID, AssemblySecurityKey}, Me.KnowledgeBase_GetOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnKnowledgeBase_GetOperationCompleted(ByVal arg As Object)
            ' Skips all work unless at least one handler is subscribed to
            ' KnowledgeBase_GetCompleted.
            If (Not (Me.KnowledgeBase_GetCompletedEvent) Is Nothing) Then
                ' The cast cannot be dropped: the delegate signature only supplies Object, while
                ' the results, error and state live on InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the untouched results array. The typed args object decides how element
                ' 0 is exposed to handlers.
                RaiseEvent KnowledgeBase_GetCompleted(Me, New KnowledgeBase_GetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_Edit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Edit(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Sends all nine fields of an entry in one request. DatePublished travels as a String,
            ' so the client does no date formatting or checking. Type travels as an Integer code
            ' whose meaning is set by the service.
            Dim results() As Object = Me.Invoke("KnowledgeBase_Edit", New Object() {ID, Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey})
            ' With Option Strict Off, CType converts the Object in element 0 to Boolean. That
            ' Boolean is the service's success flag for the edit.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_Edit(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must keep the same nine-item order as the synchronous call.
            ' Callback and asyncState go to BeginInvoke, not into the request.
            Return Me.BeginInvoke("KnowledgeBase_Edit", New Object() {ID, Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_Edit(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any failure of the edit request that BeginKnowledgeBase_Edit started.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the reply the same way as the synchronous form, so both paths give callers
            ' the same Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_EditAsync(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String)
            ' Forwards all nine values and passes Nothing as userState.
            Me.KnowledgeBase_EditAsync(ID, Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_EditAsync(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Lazily caches the completion delegate for edits, separate from the delegates of the
            ' other operations.
            If (Me.KnowledgeBase_EditOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_EditOperationCompleted = AddressOf Me.OnKnowledgeBase_EditOperationCompleted
            End If
            ' Each operation has its own delegate and handler, so a finished edit raises only
            ' KnowledgeBase_EditCompleted, even when other operations are in flight.
            Me.InvokeAsync("KnowledgeBase_Edit", New Object() {ID, Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey}, Me.KnowledgeBase_EditOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnKnowledgeBase_EditOperationCompleted(ByVal arg As Object)
            ' No subscribers means no event args are built and the Boolean result is discarded.
            If (Not (Me.KnowledgeBase_EditCompletedEvent) Is Nothing) Then
                ' Recovers the completion data from the untyped callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive Error and Cancelled along with the results. A failed edit
                ' therefore reaches handlers as an error, not as a False result.
                RaiseEvent KnowledgeBase_EditCompleted(Me, New KnowledgeBase_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_GetLastThreeItems", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_GetLastThreeItems(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String) As Object
            ' Product and KnownIssues are forwarded unchanged. Any limiting or filtering of the
            ' returned items happens on the service side, not here.
            Dim results() As Object = Me.Invoke("KnowledgeBase_GetLastThreeItems", New Object() {Product, KnownIssues, AssemblySecurityKey})
            ' Returned uncast as Object, the same as the other item-list operations in this class.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_GetLastThreeItems(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The non-blocking form sends the same three arguments in the same order.
            Return Me.BeginInvoke("KnowledgeBase_GetLastThreeItems", New Object() {Product, KnownIssues, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_GetLastThreeItems(ByVal asyncResult As System.IAsyncResult) As Object
            ' Must receive the IAsyncResult from BeginKnowledgeBase_GetLastThreeItems. Errors from
            ' the call come out here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is returned as Object, as in the synchronous form.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetLastThreeItemsAsync(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String)
            ' Passes Nothing as userState.
            Me.KnowledgeBase_GetLastThreeItemsAsync(Product, KnownIssues, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetLastThreeItemsAsync(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Creates the completion delegate only on the first asynchronous call and reuses it
            ' afterwards.
            If (Me.KnowledgeBase_GetLastThreeItemsOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_GetLastThreeItemsOperationCompleted = AddressOf Me.OnKnowledgeBase_GetLastThreeItemsOperationCompleted
            End If
            ' Starts the request and returns immediately. The result arrives later through
            ' KnowledgeBase_GetLastThreeItemsCompleted.
            Me.InvokeAsync("KnowledgeBase_GetLastThreeItems", New Object() {Product, KnownIssues, AssemblySecurityKey}, Me.KnowledgeBase_GetLastThreeItemsOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnKnowledgeBase_GetLastThreeItemsOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached.
            If (Not (Me.KnowledgeBase_GetLastThreeItemsCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to reach the results, error and state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in the operation's own event-args type before raising the
                ' event.
                RaiseEvent KnowledgeBase_GetLastThreeItemsCompleted(Me, New KnowledgeBase_GetLastThreeItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_GetItems", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_GetItems(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String) As Object
            ' Takes the same arguments as KnowledgeBase_GetLastThreeItems but calls a different
            ' remote operation. The client code treats both calls the same way.
            Dim results() As Object = Me.Invoke("KnowledgeBase_GetItems", New Object() {Product, KnownIssues, AssemblySecurityKey})
            ' Returns element 0 uncast, leaving its interpretation to the caller.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_GetItems(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the non-blocking form of the item list request.
            Return Me.BeginInvoke("KnowledgeBase_GetItems", New Object() {Product, KnownIssues, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_GetItems(ByVal asyncResult As System.IAsyncResult) As Object
            ' Blocks until the item list arrives and rethrows any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the same uncast Object as the synchronous form.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetItemsAsync(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String)
            ' Passes Nothing as userState.
            Me.KnowledgeBase_GetItemsAsync(Product, KnownIssues, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetItemsAsync(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Lazily sets up and caches the completion delegate for this operation.
            If (Me.KnowledgeBase_GetItemsOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_GetItemsOperationCompleted = AddressOf Me.OnKnowledgeBase_GetItemsOperationCompleted
            End If
            ' The argument order must stay Product, KnownIssues, key, the same order used by the
            ' synchronous and Begin forms.
            Me.InvokeAsync("KnowledgeBase_GetItems", New Object() {Product, KnownIssues, AssemblySecurityKey}, Me.KnowledgeBase_GetItemsOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnKnowledgeBase_GetItemsOperationCompleted(ByVal arg As Object)
            ' Skips raising KnowledgeBase_GetItemsCompleted when no handler is subscribed.
            If (Not (Me.KnowledgeBase_GetItemsCompletedEvent) Is Nothing) Then
                ' Extracts the typed completion data from the callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the completed event with results, error, cancel flag and userState.
                RaiseEvent KnowledgeBase_GetItemsCompleted(Me, New KnowledgeBase_GetItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_Search", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Search(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String) As Object
            ' BeginAtIndex lets a caller page through matches by giving a start position. The
            ' client does not check it or Type against any range, so out-of-range values are left
            ' for the service to handle.
            Dim results() As Object = Me.Invoke("KnowledgeBase_Search", New Object() {Criteria, Type, BeginAtIndex, AssemblySecurityKey})
            ' The search result comes back uncast as Object. KnowledgeBase_SearchDB is the typed
            ' alternative.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_Search(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the four search arguments in the same positional order as the synchronous
            ' call.
            Return Me.BeginInvoke("KnowledgeBase_Search", New Object() {Criteria, Type, BeginAtIndex, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_Search(ByVal asyncResult As System.IAsyncResult) As Object
            ' Completes the search started by BeginKnowledgeBase_Search and rethrows any error
            ' from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the uncast search result.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_SearchAsync(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String)
            ' Passes Nothing as userState. Callers issuing several pages at once should use the
            ' overload that takes a state.
            Me.KnowledgeBase_SearchAsync(Criteria, Type, BeginAtIndex, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_SearchAsync(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The search completion delegate is created once and then reused.
            If (Me.KnowledgeBase_SearchOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_SearchOperationCompleted = AddressOf Me.OnKnowledgeBase_SearchOperationCompleted
            End If
            ' Each page request is a separate call. Results arrive through
            ' KnowledgeBase_SearchCompleted in whatever order the replies finish.
            Me.InvokeAsync("KnowledgeBase_Search", New Object() {Criteria, Type, BeginAtIndex, AssemblySecurityKey}, Me.KnowledgeBase_SearchOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnKnowledgeBase_SearchOperationCompleted(ByVal arg As Object)
            ' Raises nothing without subscribers.
            If (Not (Me.KnowledgeBase_SearchCompletedEvent) Is Nothing) Then
                ' Casts to InvokeCompletedEventArgs to get the results array.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The userState passed in is handed back, so a handler can match a result to the
                ' page it asked for.
                RaiseEvent KnowledgeBase_SearchCompleted(Me, New KnowledgeBase_SearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_GetRandomTestimonial", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_GetRandomTestimonial(ByVal AssemblySecurityKey As String) As String
            ' Only the key is sent. Which testimonial comes back is decided by the service.
            Dim results() As Object = Me.Invoke("KnowledgeBase_GetRandomTestimonial", New Object() {AssemblySecurityKey})
            ' CType of Nothing to String yields Nothing. An empty element 0 therefore gives
            ' Nothing rather than an exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_GetRandomTestimonial(ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with only the key in the argument array.
            Return Me.BeginInvoke("KnowledgeBase_GetRandomTestimonial", New Object() {AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_GetRandomTestimonial(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows errors from the testimonial request started by the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element 0 to String, the same as the synchronous form.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetRandomTestimonialAsync(ByVal AssemblySecurityKey As String)
            ' Passes Nothing as userState.
            Me.KnowledgeBase_GetRandomTestimonialAsync(AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetRandomTestimonialAsync(ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Caches the completion delegate on the first asynchronous request.
            If (Me.KnowledgeBase_GetRandomTestimonialOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_GetRandomTestimonialOperationCompleted = AddressOf Me.OnKnowledgeBase_GetRandomTestimonialOperationCompleted
            End If
            ' Returns at once. The string arrives through
            ' KnowledgeBase_GetRandomTestimonialCompleted.
            Me.InvokeAsync("KnowledgeBase_GetRandomTestimonial", New Object() {AssemblySecurityKey}, Me.KnowledgeBase_GetRandomTestimonialOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnKnowledgeBase_GetRandomTestimonialOperationCompleted(ByVal arg As Object)
            ' Skips the event when nobody is listening.
            If (Not (Me.KnowledgeBase_GetRandomTestimonialCompletedEvent) Is Nothing) Then
                ' Recovers the completion data from the Object argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in the testimonial-specific event args.
                RaiseEvent KnowledgeBase_GetRandomTestimonialCompleted(Me, New KnowledgeBase_GetRandomTestimonialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Delete(ByVal ID As Integer, ByVal AssemblySecurityKey As String) As Boolean
            ' Deletes by ID. The client does not check the ID, so zero or negative values are sent
            ' as given.
            Dim results() As Object = Me.Invoke("KnowledgeBase_Delete", New Object() {ID, AssemblySecurityKey})
            ' Converts the reply to Boolean as the success flag.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_Delete(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order ID then key must match the synchronous call.
            Return Me.BeginInvoke("KnowledgeBase_Delete", New Object() {ID, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_Delete(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any failure of the delete request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the same Boolean conversion as the synchronous form.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_DeleteAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String)
            ' Passes Nothing as userState.
            Me.KnowledgeBase_DeleteAsync(ID, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_DeleteAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Lazily creates the delete completion delegate.
            If (Me.KnowledgeBase_DeleteOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_DeleteOperationCompleted = AddressOf Me.OnKnowledgeBase_DeleteOperationCompleted
            End If
            ' Starts the delete and returns. Its outcome is reported only through
            ' KnowledgeBase_DeleteCompleted.
            Me.InvokeAsync("KnowledgeBase_Delete", New Object() {ID, AssemblySecurityKey}, Me.KnowledgeBase_DeleteOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnKnowledgeBase_DeleteOperationCompleted(ByVal arg As Object)
            ' No handlers means the delete result is not reported anywhere.
            If (Not (Me.KnowledgeBase_DeleteCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to reach the results and error.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the delete-completed event, with Error set when the request failed.
                RaiseEvent KnowledgeBase_DeleteCompleted(Me, New KnowledgeBase_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_SearchDB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_SearchDB(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String) As System.Data.DataSet
            ' Takes the same arguments as KnowledgeBase_Search, but the method's declared return
            ' type is DataSet, so the serializer rebuilds a DataSet from the schema and rows in
            ' the reply.
            Dim results() As Object = Me.Invoke("KnowledgeBase_SearchDB", New Object() {Criteria, Type, BeginAtIndex, AssemblySecurityKey})
            ' CType passes Nothing through as Nothing, but throws if element 0 holds some other
            ' type of object.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_SearchDB(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form using the same four search arguments.
            Return Me.BeginInvoke("KnowledgeBase_SearchDB", New Object() {Criteria, Type, BeginAtIndex, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_SearchDB(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows any error from the DataSet search.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 to DataSet, the same as the synchronous form.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_SearchDBAsync(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String)
            ' Passes Nothing as userState.
            Me.KnowledgeBase_SearchDBAsync(Criteria, Type, BeginAtIndex, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_SearchDBAsync(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Creates the completion delegate once for this operation.
            If (Me.KnowledgeBase_SearchDBOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_SearchDBOperationCompleted = AddressOf Me.OnKnowledgeBase_SearchDBOperationCompleted
            End If
            ' The reply is turned into a DataSet before KnowledgeBase_SearchDBCompleted is raised.
            Me.InvokeAsync("KnowledgeBase_SearchDB", New Object() {Criteria, Type, BeginAtIndex, AssemblySecurityKey}, Me.KnowledgeBase_SearchDBOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnKnowledgeBase_SearchDBOperationCompleted(ByVal arg As Object)
            ' Skips the event when there are no handlers.
            If (Not (Me.KnowledgeBase_SearchDBCompletedEvent) Is Nothing) Then
                ' Unpacks the completion data from the callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps results and error in the SearchDB event args.
                RaiseEvent KnowledgeBase_SearchDBCompleted(Me, New KnowledgeBase_SearchDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Announcements_GetItems", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Announcements_GetItems(ByVal Type As Integer, ByVal AssemblySecurityKey As String) As Object
            ' Type is an Integer here, while Announcements_Create takes Type as a String. The
            ' client sends whatever each signature declares, so callers must pass a number here
            ' and text there.
            Dim results() As Object = Me.Invoke("Announcements_GetItems", New Object() {Type, AssemblySecurityKey})
            ' Returns element 0 as an uncast Object.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginAnnouncements_GetItems(ByVal Type As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the announcements request without blocking.
            Return Me.BeginInvoke("Announcements_GetItems", New Object() {Type, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAnnouncements_GetItems(ByVal asyncResult As System.IAsyncResult) As Object
            ' Rethrows errors from the announcements request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the same uncast Object as the synchronous form.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Announcements_GetItemsAsync(ByVal Type As Integer, ByVal AssemblySecurityKey As String)
            ' Passes Nothing as userState.
            Me.Announcements_GetItemsAsync(Type, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Announcements_GetItemsAsync(ByVal Type As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Lazily caches the announcements completion delegate.
            If (Me.Announcements_GetItemsOperationCompleted Is Nothing) Then
                ' Points the delegate at the announcements completion handler.
                Me.Announcements_GetItemsOperationCompleted = AddressOf Me.OnAnnouncements_GetItemsOperationCompleted
            End If
            ' Returns at once. Items arrive through Announcements_GetItemsCompleted.
            Me.InvokeAsync("Announcements_GetItems", New Object() {Type, AssemblySecurityKey}, Me.Announcements_GetItemsOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnAnnouncements_GetItemsOperationCompleted(ByVal arg As Object)
            ' Raises nothing when there are no subscribers.
            If (Not (Me.Announcements_GetItemsCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to get the completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the announcements event with results, error, cancel flag and state.
                RaiseEvent Announcements_GetItemsCompleted(Me, New Announcements_GetItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Announcements_Create", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Announcements_Create(ByVal Summary As String, ByVal Description As String, ByVal [Date] As String, ByVal Time As String, ByVal Type As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Date is bracketed because it is a Visual Basic keyword. Date and Time are separate
            ' strings sent exactly as given, so any required format must be applied by the caller.
            Dim results() As Object = Me.Invoke("Announcements_Create", New Object() {Summary, Description, [Date], Time, Type, AssemblySecurityKey})
            ' Converts element 0 to Boolean as the create success flag.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginAnnouncements_Create(ByVal Summary As String, ByVal Description As String, ByVal [Date] As String, ByVal Time As String, ByVal Type As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the six create arguments in the same order as the synchronous call.
            Return Me.BeginInvoke("Announcements_Create", New Object() {Summary, Description, [Date], Time, Type, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAnnouncements_Create(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any error from the create request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the same Boolean conversion as the synchronous form.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Announcements_CreateAsync(ByVal Summary As String, ByVal Description As String, ByVal [Date] As String, ByVal Time As String, ByVal Type As String, ByVal AssemblySecurityKey As String)
            ' Forwards all six values and passes Nothing as userState to the overload that also
            ' takes a state.
            Me.Announcements_CreateAsync(Summary, Description, [Date], Time, Type, AssemblySecurityKey, Nothing)
        End Sub
        
    End Class
    
End Namespace
