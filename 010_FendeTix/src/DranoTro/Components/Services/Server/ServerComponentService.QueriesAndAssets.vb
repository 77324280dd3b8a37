' Calls a remote SOAP RPC service whose operations create and fetch report queries, check
' connectivity, load an initial collection, and create, read, edit and delete assets, each named
' in its attribute and sharing one request and response namespace. Most operations come in three
' forms: a blocking method that calls Invoke and unpacks the first result, a Begin/End pair that
' splits the same call across an IAsyncResult, and Async overloads that hand a cached completion
' delegate to InvokeAsync and later raise the matching Completed event. The cached delegates and
' the implicit event backing fields are the only per-instance state these methods touch besides
' the inherited connection settings. It also declares completion events for collection, field and
' policy operations.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DranoTro.Components.Services.Server
Partial Public Class ServerComponentService
    Inherits SoapHttpClientProtocol

    '''<remarks/>
    Public Event Collection_AddCompleted As Collection_AddCompletedEventHandler

    '''<remarks/>
    Public Event Collection_RemoveCompleted As Collection_RemoveCompletedEventHandler

    '''<remarks/>
    Public Event Collection_GetAllCompleted As Collection_GetAllCompletedEventHandler

    '''<remarks/>
    Public Event Collection_RemoveAllCompleted As Collection_RemoveAllCompletedEventHandler

    '''<remarks/>
    Public Event Field_AddCompleted As Field_AddCompletedEventHandler

    '''<remarks/>
    Public Event Field_UpdateCompleted As Field_UpdateCompletedEventHandler

    '''<remarks/>
    Public Event Field_RetrieveCompleted As Field_RetrieveCompletedEventHandler

    '''<remarks/>
    Public Event Field_RetrieveFieldsCompleted As Field_RetrieveFieldsCompletedEventHandler

    '''<remarks/>
    Public Event Field_RemoveCompleted As Field_RemoveCompletedEventHandler

    '''<remarks/>
    Public Event Policy_RetrieveCompleted As Policy_RetrieveCompletedEventHandler

    '''<remarks/>
    Public Event Policy_RetrieveAllPoliciesCompleted As Policy_RetrieveAllPoliciesCompletedEventHandler

    '''<remarks/>
    Public Event Policy_RemoveCompleted As Policy_RemoveCompletedEventHandler

    '''<remarks/>
    Public Event Policy_AddCompleted As Policy_AddCompletedEventHandler

    '''<remarks/>
    Public Event Policy_UpdateCompleted As Policy_UpdateCompletedEventHandler

    '''<remarks/>
    <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server#ReportQuery_Create", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server")> _
    Public Function ReportQuery_Create(ByVal ReportQueryXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
        ' Invoke serializes the XML string as the single request parameter, blocks until the
        ' response arrives, and returns the return value followed by any out parameters; a SOAP
        ' fault from the server surfaces here as a SoapException rather than as a result.
        Dim results() As Object = Me.Invoke("ReportQuery_Create", New Object() {ReportQueryXML})
        ' Element 0 is the return value; a nil result makes CType yield Nothing instead of
        ' throwing, while a non-string element throws InvalidCastException.
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginReportQuery_Create(ByVal ReportQueryXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Returns at once; the callback, if given, runs when the response arrives, and asyncState
        ' rides along on the IAsyncResult for the caller to read back.
        Return Me.BeginInvoke("ReportQuery_Create", New Object() {ReportQueryXML}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndReportQuery_Create(ByVal asyncResult As System.IAsyncResult) As String
        ' Must receive the IAsyncResult from BeginReportQuery_Create; EndInvoke blocks if the call
        ' is still running and rethrows any error it hit, so failures appear here rather than in
        ' Begin.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub ReportQuery_CreateAsync(ByVal ReportQueryXML As String)
        ' Passing Nothing as the state leaves the caller no way to tell this call apart from other
        ' stateless calls in the Completed handler.
        Me.ReportQuery_CreateAsync(ReportQueryXML, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub ReportQuery_CreateAsync(ByVal ReportQueryXML As String, ByVal userState As Object)
        ' The delegate is built on first use and kept in the field, so every later call reuses one
        ' callback instead of allocating a new one.
        If (Me.ReportQuery_CreateOperationCompleted Is Nothing) Then
            Me.ReportQuery_CreateOperationCompleted = AddressOf Me.OnReportQuery_CreateOperationCompleted
        End If
        ' The base class records the pending call under userState and posts the callback to the
        ' synchronization context current at this point, so a caller on a UI thread gets the
        ' Completed event on that thread; CancelAsync finds the call by the same userState, so
        ' overlapping calls need distinct states.
        Me.InvokeAsync("ReportQuery_Create", New Object() {ReportQueryXML}, Me.ReportQuery_CreateOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Runs once per finished ReportQuery_Create started through the Async overloads; arg is the
    ''' InvokeCompletedEventArgs the base class built for it.
    ''' </summary>
    Private Sub OnReportQuery_CreateOperationCompleted(ByVal arg As Object)
        ' ReportQuery_CreateCompletedEvent is the backing field Visual Basic generates for the
        ' event; checking it skips the cast and the allocation when nobody has subscribed.
        If (Not (Me.ReportQuery_CreateCompletedEvent) Is Nothing) Then
            ' Results holds meaningful data only when Error is Nothing and Cancelled is False.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' All four values are forwarded unchanged, so a failed call still raises the event,
            ' carrying the exception in Error rather than throwing on this thread.
            RaiseEvent ReportQuery_CreateCompleted(Me, New ReportQuery_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server#ReportQuery_Retrieve", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server")> _
    Public Function ReportQuery_Retrieve(ByVal GUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
        ' The GUID is sent as an opaque string; nothing here checks its format, so a malformed
        ' value reaches the server and any rejection returns as a SoapException.
        Dim results() As Object = Me.Invoke("ReportQuery_Retrieve", New Object() {GUID})
        ' Same unpacking as ReportQuery_Create: the returned string, or Nothing for a nil result.
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginReportQuery_Retrieve(ByVal GUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The name string must match the attributed method name exactly, because the base class
        ' looks up the SOAP metadata of ReportQuery_Retrieve by that name for the Begin form as
        ' well.
        Return Me.BeginInvoke("ReportQuery_Retrieve", New Object() {GUID}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndReportQuery_Retrieve(ByVal asyncResult As System.IAsyncResult) As String
        ' Pair only with an IAsyncResult returned by BeginReportQuery_Retrieve.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub ReportQuery_RetrieveAsync(ByVal GUID As String)
        ' Delegates to the overload below with no state.
        Me.ReportQuery_RetrieveAsync(GUID, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub ReportQuery_RetrieveAsync(ByVal GUID As String, ByVal userState As Object)
        ' Shares the lazily cached delegate pattern: one callback per proxy instance, created on
        ' the first asynchronous retrieve.
        If (Me.ReportQuery_RetrieveOperationCompleted Is Nothing) Then
            Me.ReportQuery_RetrieveOperationCompleted = AddressOf Me.OnReportQuery_RetrieveOperationCompleted
        End If
        ' Same userState rules as ReportQuery_CreateAsync: the call is tracked and cancellable by
        ' that object.
        Me.InvokeAsync("ReportQuery_Retrieve", New Object() {GUID}, Me.ReportQuery_RetrieveOperationCompleted, userState)
    End Sub

    Private Sub OnReportQuery_RetrieveOperationCompleted(ByVal arg As Object)
        ' Skips work when no handler is attached to ReportQuery_RetrieveCompleted.
        If (Not (Me.ReportQuery_RetrieveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The event args carry the raw Results array; the typed args class is responsible for
            ' unpacking the string.
            RaiseEvent ReportQuery_RetrieveCompleted(Me, New ReportQuery_RetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server#IsConnected", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server")> _
    Public Function IsConnected() As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
        ' New Object(-1) {} is an empty array, upper bound -1, so the request carries zero
        ' parameters.
        Dim results() As Object = Me.Invoke("IsConnected", New Object(-1) {})
        ' CType of a nil result to Boolean yields False, so a missing value reads the same as a
        ' server answering False; an unreachable server makes Invoke throw instead, so this does
        ' not return False in that case.
        Return CType(results(0), Boolean)
    End Function

    '''<remarks/>
    Public Function BeginIsConnected(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same empty parameter array as the blocking form, so both send an identical request.
        Return Me.BeginInvoke("IsConnected", New Object(-1) {}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndIsConnected(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' Blocks until the check finishes; an unreachable endpoint shows up here as an exception,
        ' not as False.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub IsConnectedAsync()
        ' Passes Nothing as state, so only one stateless connectivity check should be outstanding
        ' at a time.
        Me.IsConnectedAsync(Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub IsConnectedAsync(ByVal userState As Object)
        ' Creates and caches the completion delegate on first use.
        If (Me.IsConnectedOperationCompleted Is Nothing) Then
            Me.IsConnectedOperationCompleted = AddressOf Me.OnIsConnectedOperationCompleted
        End If
        ' No arguments are sent; the result reaches subscribers through IsConnectedCompleted.
        Me.InvokeAsync("IsConnected", New Object(-1) {}, Me.IsConnectedOperationCompleted, userState)
    End Sub

    Private Sub OnIsConnectedOperationCompleted(ByVal arg As Object)
        ' Tests the generated backing field of IsConnectedCompleted before building args.
        If (Not (Me.IsConnectedCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A failed check arrives with Error set, which subscribers must test before reading
            ' the result.
            RaiseEvent IsConnectedCompleted(Me, New IsConnectedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server#System_GetInitialCollection", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server")> _
    Public Function System_GetInitialCollection(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal FieldNames() As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
        ' The four arguments go in the order of the method's parameters, with FieldNames sent as a
        ' SOAP array alongside the user name, password and path strings.
        Dim results() As Object = Me.Invoke("System_GetInitialCollection", New Object() {UserName, Password, Path, FieldNames})
        ' Unlike the other operations the return value is passed back uncast, so the caller
        ' decides what type to expect from whatever the deserializer produced for the Object
        ' return.
        Return results(0)
    End Function

    '''<remarks/>
    Public Function BeginSystem_GetInitialCollection(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal FieldNames() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same four arguments in the same order as the blocking form, since both rely on its
        ' metadata.
        Return Me.BeginInvoke("System_GetInitialCollection", New Object() {UserName, Password, Path, FieldNames}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndSystem_GetInitialCollection(ByVal asyncResult As System.IAsyncResult) As Object
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Returns element 0 uncast, matching System_GetInitialCollection.
        Return results(0)
    End Function

    '''<remarks/>
    Public Overloads Sub System_GetInitialCollectionAsync(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal FieldNames() As String)
        ' Forwards all four arguments with Nothing as state.
        Me.System_GetInitialCollectionAsync(UserName, Password, Path, FieldNames, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub System_GetInitialCollectionAsync(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal FieldNames() As String, ByVal userState As Object)
        If (Me.System_GetInitialCollectionOperationCompleted Is Nothing) Then
            ' Caches the completion delegate so later calls reuse it.
            Me.System_GetInitialCollectionOperationCompleted = AddressOf Me.OnSystem_GetInitialCollectionOperationCompleted
        End If
        ' The credentials and field list are captured in the array now; changing the FieldNames
        ' array before the request is serialized could change what is sent.
        Me.InvokeAsync("System_GetInitialCollection", New Object() {UserName, Password, Path, FieldNames}, Me.System_GetInitialCollectionOperationCompleted, userState)
    End Sub

    Private Sub OnSystem_GetInitialCollectionOperationCompleted(ByVal arg As Object)
        ' Only builds event args when System_GetInitialCollectionCompleted has a subscriber.
        If (Not (Me.System_GetInitialCollectionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the untyped result together with Error, Cancelled and the caller's state.
            RaiseEvent System_GetInitialCollectionCompleted(Me, New System_GetInitialCollectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server#Asset_Create", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server")> _
    Public Function Asset_Create(ByVal Username As String, ByVal Password As String, ByVal AssetXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' The credentials travel with each call as ordinary parameters beside the XML, so every
        ' asset operation re-sends them rather than relying on a session.
        Dim results() As Object = Me.Invoke("Asset_Create", New Object() {Username, Password, AssetXML})
        ' CType only checks that element 0 is an object array; its length and what each slot holds
        ' are left to the caller, and a nil result gives Nothing.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Function BeginAsset_Create(ByVal Username As String, ByVal Password As String, ByVal AssetXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same three parameters in the same order as Asset_Create.
        Return Me.BeginInvoke("Asset_Create", New Object() {Username, Password, AssetXML}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndAsset_Create(ByVal asyncResult As System.IAsyncResult) As Object()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Same unpacking as the blocking form: an object array, or Nothing for a nil result.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Overloads Sub Asset_CreateAsync(ByVal Username As String, ByVal Password As String, ByVal AssetXML As String)
        ' Uses Nothing as state.
        Me.Asset_CreateAsync(Username, Password, AssetXML, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Asset_CreateAsync(ByVal Username As String, ByVal Password As String, ByVal AssetXML As String, ByVal userState As Object)
        ' Caches the completion delegate on first use.
        If (Me.Asset_CreateOperationCompleted Is Nothing) Then
            Me.Asset_CreateOperationCompleted = AddressOf Me.OnAsset_CreateOperationCompleted
        End If
        ' Completion is reported through Asset_CreateCompleted on the captured synchronization
        ' context.
        Me.InvokeAsync("Asset_Create", New Object() {Username, Password, AssetXML}, Me.Asset_CreateOperationCompleted, userState)
    End Sub

    Private Sub OnAsset_CreateOperationCompleted(ByVal arg As Object)
        ' Skips the args allocation when no handler is attached.
        If (Not (Me.Asset_CreateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards Results, Error, Cancelled and UserState unchanged.
            RaiseEvent Asset_CreateCompleted(Me, New Asset_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server#Asset_Retrieve", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server")> _
    Public Function Asset_Retrieve(ByVal Username As String, ByVal Password As String, ByVal AssetID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' AssetID is boxed into the parameter array as an Integer, so an ID such as 42 is
        ' serialized as an integer value rather than as text.
        Dim results() As Object = Me.Invoke("Asset_Retrieve", New Object() {Username, Password, AssetID})
        ' The reply arrives as an object array whose layout is interpreted by the caller.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Function BeginAsset_Retrieve(ByVal Username As String, ByVal Password As String, ByVal AssetID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Boxes AssetID the same way as the blocking form.
        Return Me.BeginInvoke("Asset_Retrieve", New Object() {Username, Password, AssetID}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndAsset_Retrieve(ByVal asyncResult As System.IAsyncResult) As Object()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Returns the object array, or Nothing for a nil result.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Overloads Sub Asset_RetrieveAsync(ByVal Username As String, ByVal Password As String, ByVal AssetID As Integer)
        ' Forwards with Nothing as state.
        Me.Asset_RetrieveAsync(Username, Password, AssetID, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Asset_RetrieveAsync(ByVal Username As String, ByVal Password As String, ByVal AssetID As Integer, ByVal userState As Object)
        ' Creates the retrieve callback once per proxy instance.
        If (Me.Asset_RetrieveOperationCompleted Is Nothing) Then
            Me.Asset_RetrieveOperationCompleted = AddressOf Me.OnAsset_RetrieveOperationCompleted
        End If
        ' The ID and credentials are fixed in the array at this point.
        Me.InvokeAsync("Asset_Retrieve", New Object() {Username, Password, AssetID}, Me.Asset_RetrieveOperationCompleted, userState)
    End Sub

    Private Sub OnAsset_RetrieveOperationCompleted(ByVal arg As Object)
        ' Checks the generated backing field of Asset_RetrieveCompleted.
        If (Not (Me.Asset_RetrieveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Subscribers receive failures through Error rather than an exception.
            RaiseEvent Asset_RetrieveCompleted(Me, New Asset_RetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server#Asset_RetrieveByMappedIP", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server")> _
    Public Function Asset_RetrieveByMappedIP(ByVal Username As String, ByVal Password As String, ByVal MappedIP As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' MappedIP is sent as a plain string; it is not parsed or validated here, so any textual
        ' form the caller passes reaches the server unchanged.
        Dim results() As Object = Me.Invoke("Asset_RetrieveByMappedIP", New Object() {Username, Password, MappedIP})
        ' Returns the object array, or Nothing if the server sent nil.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Function BeginAsset_RetrieveByMappedIP(ByVal Username As String, ByVal Password As String, ByVal MappedIP As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same three parameters as Asset_RetrieveByMappedIP.
        Return Me.BeginInvoke("Asset_RetrieveByMappedIP", New Object() {Username, Password, MappedIP}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndAsset_RetrieveByMappedIP(ByVal asyncResult As System.IAsyncResult) As Object()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unpacks element 0 as an object array.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Overloads Sub Asset_RetrieveByMappedIPAsync(ByVal Username As String, ByVal Password As String, ByVal MappedIP As String)
        ' Uses Nothing as state.
        Me.Asset_RetrieveByMappedIPAsync(Username, Password, MappedIP, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Asset_RetrieveByMappedIPAsync(ByVal Username As String, ByVal Password As String, ByVal MappedIP As String, ByVal userState As Object)
        If (Me.Asset_RetrieveByMappedIPOperationCompleted Is Nothing) Then
            ' Caches the delegate on first use.
            Me.Asset_RetrieveByMappedIPOperationCompleted = AddressOf Me.OnAsset_RetrieveByMappedIPOperationCompleted
        End If
        ' Tracked by userState like the other asynchronous calls.
        Me.InvokeAsync("Asset_RetrieveByMappedIP", New Object() {Username, Password, MappedIP}, Me.Asset_RetrieveByMappedIPOperationCompleted, userState)
    End Sub

    Private Sub OnAsset_RetrieveByMappedIPOperationCompleted(ByVal arg As Object)
        ' Builds args only when Asset_RetrieveByMappedIPCompleted has subscribers.
        If (Not (Me.Asset_RetrieveByMappedIPCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Asset_RetrieveByMappedIPCompleted(Me, New Asset_RetrieveByMappedIPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server#Asset_Edit", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server")> _
    Public Function Asset_Edit(ByVal Username As String, ByVal Password As String, ByVal AssetXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' The edited asset is sent as a whole XML string, with the same credential pair as the
        ' other asset calls.
        Dim results() As Object = Me.Invoke("Asset_Edit", New Object() {Username, Password, AssetXML})
        ' Returns the object array the server sends back for the edit.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Function BeginAsset_Edit(ByVal Username As String, ByVal Password As String, ByVal AssetXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same parameter order as Asset_Edit.
        Return Me.BeginInvoke("Asset_Edit", New Object() {Username, Password, AssetXML}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndAsset_Edit(ByVal asyncResult As System.IAsyncResult) As Object()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unpacks element 0 as an object array.
        Return CType(results(0), Object())
    End Function

    '''<remarks/>
    Public Overloads Sub Asset_EditAsync(ByVal Username As String, ByVal Password As String, ByVal AssetXML As String)
        ' Forwards with Nothing as state.
        Me.Asset_EditAsync(Username, Password, AssetXML, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub Asset_EditAsync(ByVal Username As String, ByVal Password As String, ByVal AssetXML As String, ByVal userState As Object)
        If (Me.Asset_EditOperationCompleted Is Nothing) Then
            ' Caches the edit callback on first use.
            Me.Asset_EditOperationCompleted = AddressOf Me.OnAsset_EditOperationCompleted
        End If
        ' Completion is reported through Asset_EditCompleted.
        Me.InvokeAsync("Asset_Edit", New Object() {Username, Password, AssetXML}, Me.Asset_EditOperationCompleted, userState)
    End Sub

    Private Sub OnAsset_EditOperationCompleted(ByVal arg As Object)
        ' Skips the args allocation when no handler is attached.
        If (Not (Me.Asset_EditCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Asset_EditCompleted(Me, New Asset_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server#Asset_Delete", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom" & _
        "ponent/DranoTro Server")> _
    Public Function Asset_Delete(ByVal Username As String, ByVal Password As String, ByVal AssetID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
        ' Delete is offered only as this blocking call; the asset is identified by its integer ID,
        ' boxed into the parameter array.
        Dim results() As Object = Me.Invoke("Asset_Delete", New Object() {Username, Password, AssetID})
        ' Element 0 is cast to an object array, or Nothing for a nil result.
        Return CType(results(0), Object())
    End Function

End Class
End Namespace
