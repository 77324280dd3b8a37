' Client-side proxy calls for a SOAP web service that create, read, edit, list, search and delete
' knowledge-base records, fetch a random testimonial string, and start an asynchronous
' package-pricing request. Each knowledge-base operation can be reached three ways, and all of
' them go through the inherited SoapHttpClientProtocol: a blocking call through Invoke, a
' Begin/End pair through BeginInvoke and EndInvoke, and an event-based call through InvokeAsync.
' In the event-based path, a private completion handler raises the matching Completed event. All
' three paths pass the same operation name and the same argument order, and each sends
' AssemblySecurityKey as the last argument. The only state kept here is one lazily created
' completion delegate per operation.
Option Strict On
Option Explicit On


Namespace DranoTro.Components.Services.Central
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub Pricing_GetPackagesAsync(ByVal Product As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The completion delegate is built on first use and stored in a field, so later calls
            ' pass InvokeAsync the same delegate instead of allocating a new one. If two first
            ' calls race, each builds an equivalent delegate, so either assignment works.
            If (Me.Pricing_GetPackagesOperationCompleted Is Nothing) Then
                Me.Pricing_GetPackagesOperationCompleted = AddressOf Me.OnPricing_GetPackagesOperationCompleted
            End If
            ' InvokeAsync finds the client method by this name and serializes the array in order
            ' against that method's parameters. It later posts the callback through the
            ' SynchronizationContext captured at this point, so in a UI application the Completed
            ' event arrives on the thread that started the call.
            Me.InvokeAsync("Pricing_GetPackages", New Object() {Product, AssemblySecurityKey}, Me.Pricing_GetPackagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class finishes the call started above, whether it succeeded, failed
        ''' or was cancelled; arg carries that outcome.
        ''' </summary>
        Private Sub OnPricing_GetPackagesOperationCompleted(ByVal arg As Object)
            ' Checking the event's backing delegate skips the cast and the event-args allocation
            ' when no handler is attached; RaiseEvent alone would simply do nothing then.
            If (Not (Me.Pricing_GetPackagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the typed
                ' args, so a handler has to look at Error and Cancelled before trusting any
                ' result.
                RaiseEvent Pricing_GetPackagesCompleted(Me, New Pricing_GetPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_Create", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Create(ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Invoke looks up this method by name and uses the SOAP attribute above to build a
            ' wrapped literal request. It maps the array by position: element 0 becomes Summary,
            ' element 5 becomes Type and element 7 becomes AssemblySecurityKey. Reordering the
            ' array without the parameter list, or the reverse, sends values under the wrong
            ' elements. A SOAP fault or transport failure surfaces here as an exception rather
            ' than as a False return.
            Dim results() As Object = Me.Invoke("KnowledgeBase_Create", New Object() {Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey})
            ' results holds the return value at index 0 followed by any ByRef parameters; there
            ' are none here, so only index 0 matters. CType under Option Strict converts it, and a
            ' value of Nothing becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_Create(ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same eight arguments in the same order without blocking. The returned
            ' IAsyncResult must later be handed to EndKnowledgeBase_Create, and asyncState comes
            ' back as its AsyncState.
            Return Me.BeginInvoke("KnowledgeBase_Create", New Object() {Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_Create(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke waits for the request started by BeginKnowledgeBase_Create and rethrows
            ' any failure at this point, not at the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same conversion as the blocking call, so both paths give the same Boolean
            ' for the same response.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_CreateAsync(ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String)
            ' Passes Nothing as userState, so calls made through this overload cannot be told
            ' apart in the Completed handler or cancelled one by one by their state.
            Me.KnowledgeBase_CreateAsync(Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_CreateAsync(ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Same lazy, reuse-once delegate set-up as every other event-based call in this class.
            If (Me.KnowledgeBase_CreateOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_CreateOperationCompleted = AddressOf Me.OnKnowledgeBase_CreateOperationCompleted
            End If
            ' The array must match KnowledgeBase_Create's eight parameters in count and order,
            ' exactly as in the blocking and Begin paths. A userState other than Nothing must
            ' differ from that of every other pending call, because the base class tracks pending
            ' calls by it.
            Me.InvokeAsync("KnowledgeBase_Create", New Object() {Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey}, Me.KnowledgeBase_CreateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for KnowledgeBase_CreateAsync; the Boolean outcome reaches handlers
        ''' only through KnowledgeBase_CreateCompletedEventArgs.
        ''' </summary>
        Private Sub OnKnowledgeBase_CreateOperationCompleted(ByVal arg As Object)
            If (Not (Me.KnowledgeBase_CreateCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs, so this cast
                ' matches what the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KnowledgeBase_CreateCompleted(Me, New KnowledgeBase_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_Get", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Get(ByVal ID As Integer, ByVal AssemblySecurityKey As String) As Object
            ' Two positional arguments, for example {42, key}, so ID 42 is sent as the first
            ' wrapped element.
            Dim results() As Object = Me.Invoke("KnowledgeBase_Get", New Object() {ID, AssemblySecurityKey})
            ' Returned as-is, with no conversion. The caller gets whatever object the serializer
            ' produced for the response and must cast it to the shape the service sends.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_Get(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndKnowledgeBase_Get using the returned IAsyncResult; the argument array
            ' matches the blocking call's.
            Return Me.BeginInvoke("KnowledgeBase_Get", New Object() {ID, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_Get(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Like the blocking call, no cast is applied, so a Nothing response passes through to
            ' the caller.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String)
            ' Shorthand that leaves userState as Nothing.
            Me.KnowledgeBase_GetAsync(ID, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.KnowledgeBase_GetOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_GetOperationCompleted = AddressOf Me.OnKnowledgeBase_GetOperationCompleted
            End If
            ' The result object arrives later in KnowledgeBase_GetCompletedEventArgs instead of
            ' being returned here.
            Me.InvokeAsync("KnowledgeBase_Get", New Object() {ID, AssemblySecurityKey}, Me.KnowledgeBase_GetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises KnowledgeBase_GetCompleted only if a handler is attached, passing along the
        ''' outcome fields untouched.
        ''' </summary>
        Private Sub OnKnowledgeBase_GetOperationCompleted(ByVal arg As Object)
            If (Not (Me.KnowledgeBase_GetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KnowledgeBase_GetCompleted(Me, New KnowledgeBase_GetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_Edit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Edit(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String) As Boolean
            ' ID comes first and shifts the rest by one compared with KnowledgeBase_Create. For
            ' example, Summary is element 1 here but element 0 there, so the two arrays must not
            ' be copied into each other without adjusting.
            Dim results() As Object = Me.Invoke("KnowledgeBase_Edit", New Object() {ID, Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey})
            ' A response of Nothing converts to False, the same as an explicit False from the
            ' service.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_Edit(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same nine arguments in the same order as the blocking edit; finish with
            ' EndKnowledgeBase_Edit.
            Return Me.BeginInvoke("KnowledgeBase_Edit", New Object() {ID, Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_Edit(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Blocks until the edit started with BeginKnowledgeBase_Edit finishes, then rethrows
            ' any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_EditAsync(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String)
            ' Forwards all nine values unchanged and adds Nothing as userState.
            Me.KnowledgeBase_EditAsync(ID, Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_EditAsync(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.KnowledgeBase_EditOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_EditOperationCompleted = AddressOf Me.OnKnowledgeBase_EditOperationCompleted
            End If
            ' The argument order here must stay in step with the synchronous KnowledgeBase_Edit
            ' signature, because the base class maps by position.
            Me.InvokeAsync("KnowledgeBase_Edit", New Object() {ID, Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey}, Me.KnowledgeBase_EditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for the edit; a Boolean outcome is exposed through
        ''' KnowledgeBase_EditCompletedEventArgs.
        ''' </summary>
        Private Sub OnKnowledgeBase_EditOperationCompleted(ByVal arg As Object)
            If (Not (Me.KnowledgeBase_EditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KnowledgeBase_EditCompleted(Me, New KnowledgeBase_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_GetLastThreeItems", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_GetLastThreeItems(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String) As Object
            ' KnownIssues is sent as a Boolean element between Product and the key. The number of
            ' items returned is up to the service; nothing here trims or counts them.
            Dim results() As Object = Me.Invoke("KnowledgeBase_GetLastThreeItems", New Object() {Product, KnownIssues, AssemblySecurityKey})
            ' Returned without a cast, as with KnowledgeBase_Get.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_GetLastThreeItems(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three positional arguments as the blocking call; complete with
            ' EndKnowledgeBase_GetLastThreeItems.
            Return Me.BeginInvoke("KnowledgeBase_GetLastThreeItems", New Object() {Product, KnownIssues, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_GetLastThreeItems(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Passes through the untyped response object.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetLastThreeItemsAsync(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String)
            ' Defaults userState to Nothing.
            Me.KnowledgeBase_GetLastThreeItemsAsync(Product, KnownIssues, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetLastThreeItemsAsync(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.KnowledgeBase_GetLastThreeItemsOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_GetLastThreeItemsOperationCompleted = AddressOf Me.OnKnowledgeBase_GetLastThreeItemsOperationCompleted
            End If
            ' Product, KnownIssues and the key must keep this order to line up with the
            ' synchronous method's parameters.
            Me.InvokeAsync("KnowledgeBase_GetLastThreeItems", New Object() {Product, KnownIssues, AssemblySecurityKey}, Me.KnowledgeBase_GetLastThreeItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises KnowledgeBase_GetLastThreeItemsCompleted with the untouched outcome when a
        ''' handler is attached.
        ''' </summary>
        Private Sub OnKnowledgeBase_GetLastThreeItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.KnowledgeBase_GetLastThreeItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KnowledgeBase_GetLastThreeItemsCompleted(Me, New KnowledgeBase_GetLastThreeItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_GetItems", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_GetItems(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String) As Object
            ' Takes exactly the same arguments as KnowledgeBase_GetLastThreeItems and differs only
            ' in the operation name sent, so swapping the name string is enough to call the wrong
            ' operation.
            Dim results() As Object = Me.Invoke("KnowledgeBase_GetItems", New Object() {Product, KnownIssues, AssemblySecurityKey})
            ' Returned without conversion.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_GetItems(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Finish with EndKnowledgeBase_GetItems using the returned IAsyncResult.
            Return Me.BeginInvoke("KnowledgeBase_GetItems", New Object() {Product, KnownIssues, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_GetItems(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Passes through whatever object was deserialized.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetItemsAsync(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String)
            ' Defaults userState to Nothing.
            Me.KnowledgeBase_GetItemsAsync(Product, KnownIssues, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetItemsAsync(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.KnowledgeBase_GetItemsOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_GetItemsOperationCompleted = AddressOf Me.OnKnowledgeBase_GetItemsOperationCompleted
            End If
            ' The operation name here must match KnowledgeBase_GetItems, not the similar
            ' last-three call.
            Me.InvokeAsync("KnowledgeBase_GetItems", New Object() {Product, KnownIssues, AssemblySecurityKey}, Me.KnowledgeBase_GetItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for KnowledgeBase_GetItemsAsync.
        ''' </summary>
        Private Sub OnKnowledgeBase_GetItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.KnowledgeBase_GetItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KnowledgeBase_GetItemsCompleted(Me, New KnowledgeBase_GetItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_Search", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Search(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String) As Object
            ' Criteria, Type and BeginAtIndex are forwarded without checks. For example,
            ' ("printer", 2, 20, key) becomes the array {"printer", 2, 20, key}, and a negative or
            ' out-of-range index goes to the service unchanged.
            Dim results() As Object = Me.Invoke("KnowledgeBase_Search", New Object() {Criteria, Type, BeginAtIndex, AssemblySecurityKey})
            ' The result is untyped here, unlike KnowledgeBase_SearchDB, which takes the same
            ' arguments but casts the result to a DataSet.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_Search(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four positional arguments; pair with EndKnowledgeBase_Search.
            Return Me.BeginInvoke("KnowledgeBase_Search", New Object() {Criteria, Type, BeginAtIndex, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_Search(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the untyped result unchanged.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_SearchAsync(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String)
            ' Defaults userState to Nothing.
            Me.KnowledgeBase_SearchAsync(Criteria, Type, BeginAtIndex, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_SearchAsync(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.KnowledgeBase_SearchOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_SearchOperationCompleted = AddressOf Me.OnKnowledgeBase_SearchOperationCompleted
            End If
            ' Keeps the Criteria, Type, BeginAtIndex, key order shared with the blocking and Begin
            ' paths.
            Me.InvokeAsync("KnowledgeBase_Search", New Object() {Criteria, Type, BeginAtIndex, AssemblySecurityKey}, Me.KnowledgeBase_SearchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises KnowledgeBase_SearchCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnKnowledgeBase_SearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.KnowledgeBase_SearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KnowledgeBase_SearchCompleted(Me, New KnowledgeBase_SearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_GetRandomTestimonial", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_GetRandomTestimonial(ByVal AssemblySecurityKey As String) As String
            ' The key is the only argument, so the array has exactly one element.
            Dim results() As Object = Me.Invoke("KnowledgeBase_GetRandomTestimonial", New Object() {AssemblySecurityKey})
            ' CType from Object to String leaves Nothing as Nothing, so callers may receive
            ' Nothing instead of an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_GetRandomTestimonial(ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndKnowledgeBase_GetRandomTestimonial.
            Return Me.BeginInvoke("KnowledgeBase_GetRandomTestimonial", New Object() {AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_GetRandomTestimonial(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String conversion as the blocking call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetRandomTestimonialAsync(ByVal AssemblySecurityKey As String)
            ' Defaults userState to Nothing.
            Me.KnowledgeBase_GetRandomTestimonialAsync(AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_GetRandomTestimonialAsync(ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.KnowledgeBase_GetRandomTestimonialOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_GetRandomTestimonialOperationCompleted = AddressOf Me.OnKnowledgeBase_GetRandomTestimonialOperationCompleted
            End If
            ' Sends the one-element array; the text arrives later through
            ' KnowledgeBase_GetRandomTestimonialCompletedEventArgs.
            Me.InvokeAsync("KnowledgeBase_GetRandomTestimonial", New Object() {AssemblySecurityKey}, Me.KnowledgeBase_GetRandomTestimonialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for the testimonial request; it follows the same guarded raise as the
        ''' other handlers.
        ''' </summary>
        Private Sub OnKnowledgeBase_GetRandomTestimonialOperationCompleted(ByVal arg As Object)
            If (Not (Me.KnowledgeBase_GetRandomTestimonialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KnowledgeBase_GetRandomTestimonialCompleted(Me, New KnowledgeBase_GetRandomTestimonialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Delete(ByVal ID As Integer, ByVal AssemblySecurityKey As String) As Boolean
            ' Two positional arguments, ID then key, in the same layout as KnowledgeBase_Get.
            Dim results() As Object = Me.Invoke("KnowledgeBase_Delete", New Object() {ID, AssemblySecurityKey})
            ' A response of Nothing converts to False, so False alone does not tell a caller
            ' whether the service refused or sent nothing.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_Delete(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndKnowledgeBase_Delete using the returned IAsyncResult.
            Return Me.BeginInvoke("KnowledgeBase_Delete", New Object() {ID, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_Delete(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the same way as the blocking delete.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_DeleteAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String)
            ' Defaults userState to Nothing.
            Me.KnowledgeBase_DeleteAsync(ID, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_DeleteAsync(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.KnowledgeBase_DeleteOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_DeleteOperationCompleted = AddressOf Me.OnKnowledgeBase_DeleteOperationCompleted
            End If
            ' Uses the ID, key order of the blocking call; the Boolean arrives in
            ' KnowledgeBase_DeleteCompletedEventArgs.
            Me.InvokeAsync("KnowledgeBase_Delete", New Object() {ID, AssemblySecurityKey}, Me.KnowledgeBase_DeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises KnowledgeBase_DeleteCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnKnowledgeBase_DeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.KnowledgeBase_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KnowledgeBase_DeleteCompleted(Me, New KnowledgeBase_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/KnowledgeBase_SearchDB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_SearchDB(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String) As System.Data.DataSet
            ' Argument layout identical to KnowledgeBase_Search, sent under a different operation
            ' name.
            Dim results() As Object = Me.Invoke("KnowledgeBase_SearchDB", New Object() {Criteria, Type, BeginAtIndex, AssemblySecurityKey})
            ' This CType is a reference cast, so a response that is not a DataSet throws
            ' InvalidCastException here, while Nothing passes through as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginKnowledgeBase_SearchDB(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndKnowledgeBase_SearchDB.
            Return Me.BeginInvoke("KnowledgeBase_SearchDB", New Object() {Criteria, Type, BeginAtIndex, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnowledgeBase_SearchDB(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same DataSet cast as the blocking call, with the same exception when the type does
            ' not match.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_SearchDBAsync(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String)
            ' Defaults userState to Nothing.
            Me.KnowledgeBase_SearchDBAsync(Criteria, Type, BeginAtIndex, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnowledgeBase_SearchDBAsync(ByVal Criteria As String, ByVal Type As Integer, ByVal BeginAtIndex As Integer, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            If (Me.KnowledgeBase_SearchDBOperationCompleted Is Nothing) Then
                Me.KnowledgeBase_SearchDBOperationCompleted = AddressOf Me.OnKnowledgeBase_SearchDBOperationCompleted
            End If
            ' Same argument order as KnowledgeBase_Search, under the SearchDB operation name.
            Me.InvokeAsync("KnowledgeBase_SearchDB", New Object() {Criteria, Type, BeginAtIndex, AssemblySecurityKey}, Me.KnowledgeBase_SearchDBOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for the DataSet search; the last handler, using the same guarded raise
        ''' as the others.
        ''' </summary>
        Private Sub OnKnowledgeBase_SearchDBOperationCompleted(ByVal arg As Object)
            If (Not (Me.KnowledgeBase_SearchDBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KnowledgeBase_SearchDBCompleted(Me, New KnowledgeBase_SearchDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
