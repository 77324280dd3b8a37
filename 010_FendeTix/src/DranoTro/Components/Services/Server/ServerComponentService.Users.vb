' Wraps the user-management operations of a remote SOAP service as client calls on the web-service
' proxy base class, so callers invoke ordinary methods instead of building requests by hand. Each
' operation comes in up to three forms: a blocking call through Invoke, a Begin/End pair built on
' BeginInvoke and EndInvoke, and an event-based form through InvokeAsync that reports through a
' private completion callback and a public Completed event. Every form packs its parameters
' positionally into an object array under a message-name string, and reads the return value from
' element zero of the reply array. The completion delegates handed to InvokeAsync are created on
' first use and kept on the instance, so one proxy object carries that state across all its calls.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DranoTro.Components.Services.Server
    
    Partial Public Class ServerComponentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginUser_Edit(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal SessionSecurityRestrictions As String, ByVal OldUserName As String, ByVal UserXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the five-argument User_Edit operation without blocking. The returned
            ' IAsyncResult must later be passed to EndUser_Edit on this same proxy to collect the
            ' integer result or the call's exception. The array order is administrator name,
            ' administrator password, restrictions, old user name, then user XML. It has to follow
            ' the parameter order of the operation registered under the message name User_Edit,
            ' because RPC-style SOAP matches arguments by position, not by name.
            Return Me.BeginInvoke("User_Edit", New Object() {AdministratorUsername, AdministratorPassword, SessionSecurityRestrictions, OldUserName, UserXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_Edit(ByVal asyncResult As System.IAsyncResult) As Integer
            ' If the reply has not arrived yet, EndInvoke blocks until it does. It also rethrows
            ' any SOAP fault or transport error raised during the call, so failures surface here
            ' rather than in BeginUser_Edit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element zero holds the operation's return value; later elements would carry out
            ' parameters, and this operation declares none. CType from Object to Integer yields 0
            ' when the reply is Nothing and throws InvalidCastException for a value that cannot
            ' convert.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_EditAsync(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal SessionSecurityRestrictions As String, ByVal OldUserName As String, ByVal UserXML As String)
            ' Forwards Nothing as the user state. The Completed event therefore reports a Nothing
            ' UserState, and overlapping calls made through this overload cannot be told apart by
            ' it.
            Me.User_EditAsync(AdministratorUsername, AdministratorPassword, SessionSecurityRestrictions, OldUserName, UserXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_EditAsync(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal SessionSecurityRestrictions As String, ByVal OldUserName As String, ByVal UserXML As String, ByVal userState As Object)
            ' The callback delegate is built only on the first asynchronous User_Edit call and
            ' stored in a field. Later calls reuse that same delegate instead of allocating a new
            ' one each time.
            If (Me.User_EditOperationCompleted Is Nothing) Then
                Me.User_EditOperationCompleted = AddressOf Me.OnUser_EditOperationCompleted
            End If
            ' InvokeAsync returns at once. When the request finishes, the base class calls the
            ' stored delegate with an InvokeCompletedEventArgs, posted to the synchronization
            ' context current at this call, so a call started on a UI thread completes back on
            ' that thread.
            Me.InvokeAsync("User_Edit", New Object() {AdministratorUsername, AdministratorPassword, SessionSecurityRestrictions, OldUserName, UserXML}, Me.User_EditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class's untyped callback to the typed User_EditCompleted event. The
        ''' incoming arg is the InvokeCompletedEventArgs built by InvokeAsync, which is why the cast
        ''' below is expected to succeed for calls started by User_EditAsync.
        ''' </summary>
        Private Sub OnUser_EditOperationCompleted(ByVal arg As Object)
            ' User_EditCompletedEvent is the hidden backing delegate that Visual Basic generates
            ' for the User_EditCompleted event. It is Nothing while no handler is attached, and in
            ' that case the outcome, including any error, is discarded.
            If (Not (Me.User_EditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. Handlers
                ' should check Error and Cancelled before reading the result, since a failed or
                ' cancelled call carries no reply from the service.
                RaiseEvent User_EditCompleted(Me, New User_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponen"& _ 
            "t/DranoTro Server#User_Edit", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/Dran"& _ 
            "oTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server"& _ 
            ""),  _
         System.Web.Services.WebMethodAttribute(MessageName:="User_Edit1")>  _
        Public Function User_Edit(ByVal OldUserName As String, ByVal UserXML As String, ByVal AssemblySecurityKey As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Invoke names the message User_Edit1, which the WebMethodAttribute MessageName
            ' assigns to this three-argument overload so it does not clash with the five-argument
            ' User_Edit used by BeginUser_Edit and User_EditAsync. The SOAP action sent on the
            ' wire still ends in #User_Edit. The call blocks until the reply arrives and throws on
            ' a fault or transport error.
            Dim results() As Object = Me.Invoke("User_Edit1", New Object() {OldUserName, UserXML, AssemblySecurityKey})
            ' A Nothing reply becomes 0 here, so a zero result and an empty reply look the same to
            ' the caller.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginUser_Edit1(ByVal OldUserName As String, ByVal UserXML As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the User_Edit1 message name, meaning the three-argument form with old user
            ' name, user XML and assembly key. The administrator-credential form is the one
            ' started by BeginUser_Edit.
            Return Me.BeginInvoke("User_Edit1", New Object() {OldUserName, UserXML, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_Edit1(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Pairs with BeginUser_Edit1 and reads the reply as an Integer, exactly as the
            ' synchronous User_Edit does.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_Edit1Async(ByVal OldUserName As String, ByVal UserXML As String, ByVal AssemblySecurityKey As String)
            ' Convenience overload that passes Nothing as the user state to the four-argument
            ' version below.
            Me.User_Edit1Async(OldUserName, UserXML, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_Edit1Async(ByVal OldUserName As String, ByVal UserXML As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The User_Edit1 operation keeps its own delegate field apart from the User_Edit one,
            ' so completions of the two edit variants raise their own separate events.
            If (Me.User_Edit1OperationCompleted Is Nothing) Then
                Me.User_Edit1OperationCompleted = AddressOf Me.OnUser_Edit1OperationCompleted
            End If
            ' The argument array mirrors the synchronous User_Edit call, so both paths send an
            ' identical request body.
            Me.InvokeAsync("User_Edit1", New Object() {OldUserName, UserXML, AssemblySecurityKey}, Me.User_Edit1OperationCompleted, userState)
        End Sub
        
        Private Sub OnUser_Edit1OperationCompleted(ByVal arg As Object)
            ' Checks the backing field of User_Edit1Completed; with no subscriber, the completed
            ' call is dropped without raising anything.
            If (Not (Me.User_Edit1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results in User_Edit1CompletedEventArgs so subscribers read a
                ' typed result instead of indexing the object array themselves.
                RaiseEvent User_Edit1Completed(Me, New User_Edit1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponen"& _ 
            "t/DranoTro Server#User_Add", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/Dran"& _ 
            "oTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server"& _ 
            "")>  _
        Public Function User_Add(ByVal UserXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            ' Sends the user XML as the only argument and returns element zero as an untyped
            ' Object array. The meaning and count of its entries are defined by the service, not
            ' by this proxy. A Nothing reply stays Nothing, while a reply that is not an array of
            ' reference elements throws InvalidCastException.
            Dim results() As Object = Me.Invoke("User_Add", New Object() {UserXML})
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginUser_Add(ByVal UserXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous start of User_Add; the array contains just the XML, in the same
            ' position as in the blocking call.
            Return Me.BeginInvoke("User_Add", New Object() {UserXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_Add(ByVal asyncResult As System.IAsyncResult) As Object()
            ' Rethrows any failure from the call and applies the same Object array conversion as
            ' User_Add.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_AddAsync(ByVal UserXML As String)
            ' Forwards Nothing as the user state to the two-argument overload.
            Me.User_AddAsync(UserXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_AddAsync(ByVal UserXML As String, ByVal userState As Object)
            ' The delegate is created lazily and stays attached to this proxy for every later
            ' User_AddAsync call.
            If (Me.User_AddOperationCompleted Is Nothing) Then
                Me.User_AddOperationCompleted = AddressOf Me.OnUser_AddOperationCompleted
            End If
            ' The userState passed here comes back unchanged in the Completed event args, and it
            ' is also the key that CancelAsync takes to cancel this particular call.
            Me.InvokeAsync("User_Add", New Object() {UserXML}, Me.User_AddOperationCompleted, userState)
        End Sub
        
        Private Sub OnUser_AddOperationCompleted(ByVal arg As Object)
            ' No handler on User_AddCompleted means the result of the add is never delivered
            ' anywhere.
            If (Not (Me.User_AddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the raw Results array, so any unpacking of the Object array
                ' reply happens inside User_AddCompletedEventArgs or in the handler itself.
                RaiseEvent User_AddCompleted(Me, New User_AddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponen"& _ 
            "t/DranoTro Server#User_GetUserSummary", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComp"& _ 
            "onent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoT"& _ 
            "ro Server")>  _
        Public Function User_GetUserSummary(ByVal UserName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            ' Looks up a summary by user name and returns it as an untyped Object array. Callers
            ' must know the server's element layout, because this proxy applies no structure
            ' beyond the outer array cast.
            Dim results() As Object = Me.Invoke("User_GetUserSummary", New Object() {UserName})
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginUser_GetUserSummary(ByVal UserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the summary lookup without blocking; finish it with EndUser_GetUserSummary.
            Return Me.BeginInvoke("User_GetUserSummary", New Object() {UserName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_GetUserSummary(ByVal asyncResult As System.IAsyncResult) As Object()
            ' Blocks until the reply arrives if needed, then returns element zero as an Object
            ' array, or Nothing when the service returns nothing.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_GetUserSummaryAsync(ByVal UserName As String)
            ' Forwards Nothing as the user state to the two-argument overload.
            Me.User_GetUserSummaryAsync(UserName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_GetUserSummaryAsync(ByVal UserName As String, ByVal userState As Object)
            ' Lazy creation of the completion delegate, reused by later summary calls on this same
            ' proxy instance.
            If (Me.User_GetUserSummaryOperationCompleted Is Nothing) Then
                Me.User_GetUserSummaryOperationCompleted = AddressOf Me.OnUser_GetUserSummaryOperationCompleted
            End If
            ' The user name is the sole positional argument, matching the blocking
            ' User_GetUserSummary call.
            Me.InvokeAsync("User_GetUserSummary", New Object() {UserName}, Me.User_GetUserSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnUser_GetUserSummaryOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when User_GetUserSummaryCompleted has no subscribers.
            If (Not (Me.User_GetUserSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancellation flags travel with the results, so a failed lookup
                ' reaches the handler as Error rather than as an exception.
                RaiseEvent User_GetUserSummaryCompleted(Me, New User_GetUserSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponen"& _ 
            "t/DranoTro Server#User_GetUserByEmail", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom"& _ 
            "ponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/Drano"& _ 
            "Tro Server")>  _
        Public Function User_GetUserByEmail(ByVal Email As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Looks up by email and returns a String. CType leaves a String unchanged, so a
            ' Nothing reply reaches the caller as Nothing.
            Dim results() As Object = Me.Invoke("User_GetUserByEmail", New Object() {Email})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUser_GetUserByEmail(ByVal Email As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the email lookup without blocking; collect the result with
            ' EndUser_GetUserByEmail.
            Return Me.BeginInvoke("User_GetUserByEmail", New Object() {Email}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_GetUserByEmail(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault from the call is rethrown by EndInvoke before this conversion runs.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_GetUserByEmailAsync(ByVal Email As String)
            ' Forwards Nothing as the user state to the two-argument overload.
            Me.User_GetUserByEmailAsync(Email, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_GetUserByEmailAsync(ByVal Email As String, ByVal userState As Object)
            ' The completion delegate is built once and then stored for reuse by later email
            ' lookups.
            If (Me.User_GetUserByEmailOperationCompleted Is Nothing) Then
                Me.User_GetUserByEmailOperationCompleted = AddressOf Me.OnUser_GetUserByEmailOperationCompleted
            End If
            ' The email address is the only argument sent in the request.
            Me.InvokeAsync("User_GetUserByEmail", New Object() {Email}, Me.User_GetUserByEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnUser_GetUserByEmailOperationCompleted(ByVal arg As Object)
            ' Without a handler on User_GetUserByEmailCompleted, the lookup result is discarded.
            If (Not (Me.User_GetUserByEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw results to User_GetUserByEmailCompletedEventArgs together with the
                ' error, cancellation flag and user state.
                RaiseEvent User_GetUserByEmailCompleted(Me, New User_GetUserByEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponen"& _ 
            "t/DranoTro Server#User_GetUsers_Simple", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerC"& _ 
            "omponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/Dr"& _ 
            "anoTro Server")>  _
        Public Function User_GetUsers_Simple() As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            ' New Object(-1) {} declares an array whose upper bound is -1, which is an array with
            ' zero elements. That matches an operation that takes no parameters, so the request
            ' body carries no arguments.
            Dim results() As Object = Me.Invoke("User_GetUsers_Simple", New Object(-1) {})
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginUser_GetUsers_Simple(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array is empty here too; only the callback and state are supplied.
            Return Me.BeginInvoke("User_GetUsers_Simple", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_GetUsers_Simple(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Object array conversion as the blocking call; Nothing passes through unchanged.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_GetUsers_SimpleAsync()
            ' The Nothing here is the user state, not an argument, since the operation itself
            ' takes none.
            Me.User_GetUsers_SimpleAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_GetUsers_SimpleAsync(ByVal userState As Object)
            ' The completion delegate is created on first use and then kept for later calls.
            If (Me.User_GetUsers_SimpleOperationCompleted Is Nothing) Then
                Me.User_GetUsers_SimpleOperationCompleted = AddressOf Me.OnUser_GetUsers_SimpleOperationCompleted
            End If
            ' The empty array is again a zero-element Object array, matching the blocking call.
            Me.InvokeAsync("User_GetUsers_Simple", New Object(-1) {}, Me.User_GetUsers_SimpleOperationCompleted, userState)
        End Sub
        
        Private Sub OnUser_GetUsers_SimpleOperationCompleted(ByVal arg As Object)
            ' No subscriber on User_GetUsers_SimpleCompleted means the returned list is dropped.
            If (Not (Me.User_GetUsers_SimpleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the reply so handlers read it without casting the
                ' InvokeCompletedEventArgs.
                RaiseEvent User_GetUsers_SimpleCompleted(Me, New User_GetUsers_SimpleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponen"& _ 
            "t/DranoTro Server#User_GetUserIDByName", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/Dra"& _ 
            "noTro Server")>  _
        Public Function User_GetUserIDByName(ByVal UserName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Returns an Integer looked up by user name; a Nothing reply converts to 0.
            Dim results() As Object = Me.Invoke("User_GetUserIDByName", New Object() {UserName})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginUser_GetUserIDByName(ByVal UserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the ID lookup without blocking; finish it with EndUser_GetUserIDByName.
            Return Me.BeginInvoke("User_GetUserIDByName", New Object() {UserName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_GetUserIDByName(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any call failure, then converts element zero to Integer in the same way as
            ' the blocking call.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_GetUserIDByNameAsync(ByVal UserName As String)
            ' Forwards Nothing as the user state.
            Me.User_GetUserIDByNameAsync(UserName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_GetUserIDByNameAsync(ByVal UserName As String, ByVal userState As Object)
            ' Lazily creates the completion delegate, which is then shared by later ID lookups on
            ' this proxy.
            If (Me.User_GetUserIDByNameOperationCompleted Is Nothing) Then
                Me.User_GetUserIDByNameOperationCompleted = AddressOf Me.OnUser_GetUserIDByNameOperationCompleted
            End If
            ' The user name is the single positional argument.
            Me.InvokeAsync("User_GetUserIDByName", New Object() {UserName}, Me.User_GetUserIDByNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnUser_GetUserIDByNameOperationCompleted(ByVal arg As Object)
            ' Raises nothing when User_GetUserIDByNameCompleted has no handler.
            If (Not (Me.User_GetUserIDByNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the reply so handlers receive the ID without indexing
                ' Results.
                RaiseEvent User_GetUserIDByNameCompleted(Me, New User_GetUserIDByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponen"& _ 
            "t/DranoTro Server#User_GetUserDepartmentLocation", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Serve"& _ 
            "r.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComp"& _ 
            "onent/DranoTro Server")>  _
        Public Function User_GetUserDepartmentLocation(ByVal UserName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            ' Returns element zero as an untyped Object array whose layout is set by the server; a
            ' Nothing reply stays Nothing.
            Dim results() As Object = Me.Invoke("User_GetUserDepartmentLocation", New Object() {UserName})
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginUser_GetUserDepartmentLocation(ByVal UserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lookup without blocking; complete it with
            ' EndUser_GetUserDepartmentLocation.
            Return Me.BeginInvoke("User_GetUserDepartmentLocation", New Object() {UserName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_GetUserDepartmentLocation(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking call, applied only after EndInvoke has rethrown any
            ' fault.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_GetUserDepartmentLocationAsync(ByVal UserName As String)
            ' Forwards Nothing as the user state.
            Me.User_GetUserDepartmentLocationAsync(UserName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_GetUserDepartmentLocationAsync(ByVal UserName As String, ByVal userState As Object)
            ' The completion delegate is created once and kept in its field.
            If (Me.User_GetUserDepartmentLocationOperationCompleted Is Nothing) Then
                Me.User_GetUserDepartmentLocationOperationCompleted = AddressOf Me.OnUser_GetUserDepartmentLocationOperationCompleted
            End If
            ' The user name is the sole argument in the request.
            Me.InvokeAsync("User_GetUserDepartmentLocation", New Object() {UserName}, Me.User_GetUserDepartmentLocationOperationCompleted, userState)
        End Sub
        
        Private Sub OnUser_GetUserDepartmentLocationOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completed lookup is dropped.
            If (Not (Me.User_GetUserDepartmentLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation and state unchanged into the typed args.
                RaiseEvent User_GetUserDepartmentLocationCompleted(Me, New User_GetUserDepartmentLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponen"& _ 
            "t/DranoTro Server#User_ChangeRestrictions", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.Serv"& _ 
            "erComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent"& _ 
            "/DranoTro Server")>  _
        Public Function User_ChangeRestrictions(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal Username As String, ByVal SecurityRestrictions As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' The order is administrator name, administrator password, target user name, then
            ' restrictions. RPC encoding matches them by position, so reordering this array would
            ' send each value to the wrong server parameter. The Integer reply converts to 0 when
            ' it is Nothing.
            Dim results() As Object = Me.Invoke("User_ChangeRestrictions", New Object() {AdministratorUsername, AdministratorPassword, Username, SecurityRestrictions})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginUser_ChangeRestrictions(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal Username As String, ByVal SecurityRestrictions As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four-argument order as the blocking call, with the callback and state
            ' passed separately.
            Return Me.BeginInvoke("User_ChangeRestrictions", New Object() {AdministratorUsername, AdministratorPassword, Username, SecurityRestrictions}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_ChangeRestrictions(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows any fault before element zero is read as an Integer.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_ChangeRestrictionsAsync(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal Username As String, ByVal SecurityRestrictions As String)
            ' Forwards Nothing as the user state to the five-argument overload.
            Me.User_ChangeRestrictionsAsync(AdministratorUsername, AdministratorPassword, Username, SecurityRestrictions, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_ChangeRestrictionsAsync(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal Username As String, ByVal SecurityRestrictions As String, ByVal userState As Object)
            ' The completion delegate is built on first use and reused on later calls.
            If (Me.User_ChangeRestrictionsOperationCompleted Is Nothing) Then
                Me.User_ChangeRestrictionsOperationCompleted = AddressOf Me.OnUser_ChangeRestrictionsOperationCompleted
            End If
            ' The argument array must keep the same order as in User_ChangeRestrictions, since
            ' both send the same operation.
            Me.InvokeAsync("User_ChangeRestrictions", New Object() {AdministratorUsername, AdministratorPassword, Username, SecurityRestrictions}, Me.User_ChangeRestrictionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUser_ChangeRestrictionsOperationCompleted(ByVal arg As Object)
            ' If User_ChangeRestrictionsCompleted has no handler, the outcome of the change is not
            ' reported.
            If (Not (Me.User_ChangeRestrictionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the Integer reply through the typed args, along with any Error from
                ' the call.
                RaiseEvent User_ChangeRestrictionsCompleted(Me, New User_ChangeRestrictionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponen"& _ 
            "t/DranoTro Server#User_ChangePassword", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCo"& _ 
            "mponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/Dra"& _ 
            "noTro Server")>  _
        Public Function User_ChangePassword(ByVal UserName As String, ByVal NewPassword As String, ByVal AssemblySecurityKey As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Sends user name, new password and assembly key, in that order, under the
            ' User_ChangePassword message. A Nothing reply converts to 0.
            Dim results() As Object = Me.Invoke("User_ChangePassword", New Object() {UserName, NewPassword, AssemblySecurityKey})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginUser_ChangePassword(ByVal UserName As String, ByVal NewPassword As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the password change without blocking; finish it with EndUser_ChangePassword.
            Return Me.BeginInvoke("User_ChangePassword", New Object() {UserName, NewPassword, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_ChangePassword(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer conversion as the blocking call.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_ChangePasswordAsync(ByVal UserName As String, ByVal NewPassword As String, ByVal AssemblySecurityKey As String)
            ' Forwards Nothing as the user state.
            Me.User_ChangePasswordAsync(UserName, NewPassword, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_ChangePasswordAsync(ByVal UserName As String, ByVal NewPassword As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The delegate is created once and kept for later password-change calls.
            If (Me.User_ChangePasswordOperationCompleted Is Nothing) Then
                Me.User_ChangePasswordOperationCompleted = AddressOf Me.OnUser_ChangePasswordOperationCompleted
            End If
            ' The arguments follow the same order as the blocking call.
            Me.InvokeAsync("User_ChangePassword", New Object() {UserName, NewPassword, AssemblySecurityKey}, Me.User_ChangePasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnUser_ChangePasswordOperationCompleted(ByVal arg As Object)
            ' No handler on User_ChangePasswordCompleted means the result is discarded.
            If (Not (Me.User_ChangePasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply, error, cancellation flag and state into
                ' User_ChangePasswordCompletedEventArgs.
                RaiseEvent User_ChangePasswordCompleted(Me, New User_ChangePasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponen"& _ 
            "t/DranoTro Server#User_GetHourlyRate", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerCom"& _ 
            "ponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/Drano"& _ 
            "Tro Server")>  _
        Public Function User_GetHourlyRate(ByVal UserName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Double
            ' Returns a Double looked up by user name; CType turns a Nothing reply into 0.
            Dim results() As Object = Me.Invoke("User_GetHourlyRate", New Object() {UserName})
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Function BeginUser_GetHourlyRate(ByVal UserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the rate lookup without blocking; collect the Double with
            ' EndUser_GetHourlyRate.
            Return Me.BeginInvoke("User_GetHourlyRate", New Object() {UserName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUser_GetHourlyRate(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows any fault first, then element zero is converted to Double as in
            ' the blocking call.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub User_GetHourlyRateAsync(ByVal UserName As String)
            ' Forwards Nothing as the user state.
            Me.User_GetHourlyRateAsync(UserName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub User_GetHourlyRateAsync(ByVal UserName As String, ByVal userState As Object)
            ' The completion delegate is created on first use and then stored on the proxy.
            If (Me.User_GetHourlyRateOperationCompleted Is Nothing) Then
                Me.User_GetHourlyRateOperationCompleted = AddressOf Me.OnUser_GetHourlyRateOperationCompleted
            End If
            ' The user name is the only argument; the reply arrives through the delegate stored
            ' just above.
            Me.InvokeAsync("User_GetHourlyRate", New Object() {UserName}, Me.User_GetHourlyRateOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
