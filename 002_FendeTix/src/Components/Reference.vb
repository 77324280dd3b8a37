' Wraps a SOAP web service for client code. Service inherits SoapHttpClientProtocol and offers
' operations such as Announcements_Edit and IsConnected in three forms: a blocking Invoke call, a
' Begin/End pair and an event-based XxxAsync method. On the event path, XxxAsync hands a
' per-operation callback to InvokeAsync. When the call finishes, the base class calls
' On...OperationCompleted, which raises the typed XxxCompleted event with a ...CompletedEventArgs
' wrapping the raw results array. Each ...CompletedEventArgs class keeps that array and exposes
' element 0 through Result, after rethrowing any stored error or cancellation. Option Strict Off
' lets CType convert those untyped values at run time.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Components
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' This is the event-based form of Announcements_Create. It returns as soon as the request
        ''' is queued, and the outcome arrives later through Announcements_CreateCompleted. The base
        ''' class rejects a non-Nothing userState that an outstanding call still holds, so give each
        ''' concurrent call its own token.
        ''' </summary>
        Public Overloads Sub Announcements_CreateAsync(ByVal Summary As String, ByVal Description As String, ByVal [Date] As String, ByVal Time As String, ByVal Type As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The delegate is created once and then reused by every later call of this operation.
            ' Concurrent calls are told apart only by the userState they pass.
            If (Me.Announcements_CreateOperationCompleted Is Nothing) Then
                Me.Announcements_CreateOperationCompleted = AddressOf Me.OnAnnouncements_CreateOperationCompleted
            End If
            ' The method name string and the order of the argument array must match the web
            ' method's parameters, because Invoke binds arguments by position. Reordering this
            ' array sends values under the wrong element names.
            Me.InvokeAsync("Announcements_Create", New Object() {Summary, Description, [Date], Time, Type, AssemblySecurityKey}, Me.Announcements_CreateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs as the SendOrPostCallback passed to InvokeAsync, which is why its parameter is
        ''' typed Object. The base class supplies an InvokeCompletedEventArgs whether the call
        ''' finished, failed or was cancelled.
        ''' </summary>
        Private Sub OnAnnouncements_CreateOperationCompleted(ByVal arg As Object)
            ' If no handler is attached when the call finishes, the completion is dropped and its
            ' result and any error are lost without notice. Subscribe before the call can
            ' complete.
            If (Not (Me.Announcements_CreateCompletedEvent) Is Nothing) Then
                ' The argument comes from the base class as an InvokeCompletedEventArgs. Its
                ' Results, Error, Cancelled and UserState are forwarded unchanged to the typed
                ' args object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' InvokeAsync captures the synchronization context of the thread that started the
                ' call. If the call was started on a Windows Forms UI thread, this event is raised
                ' back on that thread, and handlers may touch controls directly.
                RaiseEvent Announcements_CreateCompleted(Me, New Announcements_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match the service's
        ''' exactly. The message is document/literal and wrapped in an element named after the
        ''' operation, so a mismatch makes the server reject or misroute the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Announcements_Edit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Announcements_Edit(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal [Date] As String, ByVal Time As String, ByVal Type As String, ByVal AssemblySecurityKey As String) As Object
            ' Blocks the calling thread until the response arrives or the Timeout property runs
            ' out. The string names this client method, whose SoapDocumentMethodAttribute supplies
            ' the SOAP action and namespaces, so renaming the method without the string breaks the
            ' call. A SOAP fault surfaces as SoapException and a transport failure as
            ' WebException.
            Dim results() As Object = Me.Invoke("Announcements_Edit", New Object() {ID, Summary, Description, [Date], Time, Type, AssemblySecurityKey})
            ' results(0) holds the return value. It is returned untyped, so callers must cast it
            ' themselves.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Starts the same request as Announcements_Edit without blocking. The callback runs when
        ''' the call ends and is not marshaled back to the starting thread's synchronization
        ''' context. A UI caller must therefore switch threads itself, unlike with the event-based
        ''' form.
        ''' </summary>
        Public Function BeginAnnouncements_Edit(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal [Date] As String, ByVal Time As String, ByVal Type As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is handed back through IAsyncResult.AsyncState. Each
            ' BeginAnnouncements_Edit must be paired with one EndAnnouncements_Edit to collect the
            ' result or the error.
            Return Me.BeginInvoke("Announcements_Edit", New Object() {ID, Summary, Description, [Date], Time, Type, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by BeginAnnouncements_Edit has finished, so calling it
        ''' from the callback returns at once. asyncResult must be the one that
        ''' BeginAnnouncements_Edit returned on this same instance.
        ''' </summary>
        Public Function EndAnnouncements_Edit(ByVal asyncResult As System.IAsyncResult) As Object
            ' EndInvoke rethrows any fault or transport failure from the call, so errors surface
            ' here rather than in BeginAnnouncements_Edit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot be singled out later by CancelAsync
        ''' with a specific token.
        ''' </summary>
        Public Overloads Sub Announcements_EditAsync(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal [Date] As String, ByVal Time As String, ByVal Type As String, ByVal AssemblySecurityKey As String)
            ' Forwards to the full overload, so both overloads share one completion delegate and
            ' one event.
            Me.Announcements_EditAsync(ID, Summary, Description, [Date], Time, Type, AssemblySecurityKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in the completed event's UserState. It is the key CancelAsync uses
        ''' to find this call.
        ''' </summary>
        Public Overloads Sub Announcements_EditAsync(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal [Date] As String, ByVal Time As String, ByVal Type As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' Each operation has its own completion field. A finished Announcements_Edit call is
            ' therefore routed to Announcements_EditCompleted and never to another operation's
            ' event.
            If (Me.Announcements_EditOperationCompleted Is Nothing) Then
                Me.Announcements_EditOperationCompleted = AddressOf Me.OnAnnouncements_EditOperationCompleted
            End If
            ' This argument array repeats the one used by Announcements_Edit and
            ' BeginAnnouncements_Edit. All three must change together, with ID first, when the
            ' service's parameters change.
            Me.InvokeAsync("Announcements_Edit", New Object() {ID, Summary, Description, [Date], Time, Type, AssemblySecurityKey}, Me.Announcements_EditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same dispatch as OnAnnouncements_CreateOperationCompleted, with
        ''' Announcements_EditCompletedEventArgs as the typed result.
        ''' </summary>
        Private Sub OnAnnouncements_EditOperationCompleted(ByVal arg As Object)
            ' Announcements_EditCompletedEvent is the backing delegate Visual Basic creates for
            ' the Announcements_EditCompleted event. It is Nothing while no handler is attached,
            ' and then the completion is discarded.
            If (Not (Me.Announcements_EditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on as received. Handlers run
                ' one after another on this thread, and an exception thrown by one stops the rest.
                RaiseEvent Announcements_EditCompleted(Me, New Announcements_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IsConnected has no parameters, so the wrapped request element is empty. The response
        ''' element carries the single Boolean return value, which is read from results(0).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsConnected", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsConnected() As Boolean
            ' New Object(-1) {} is a zero-length array, because -1 is the upper bound. New
            ' Object(0) {} would have one element and send one extra argument.
            Dim results() As Object = Me.Invoke("IsConnected", New Object(-1) {})
            ' Under Option Strict Off this is a late-bound conversion. A Nothing in results(0)
            ' would read as False rather than raising an error.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of IsConnected. Pass the returned IAsyncResult to EndIsConnected to
        ''' read the answer or see the error.
        ''' </summary>
        Public Function BeginIsConnected(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsConnected", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndIsConnected(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke throws when the request or the SOAP call fails, so a False result means
            ' the service answered False. A caller probing connectivity must also catch
            ' exceptions, because an unreachable service does not come back as False.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState. The outcome still arrives through
        ''' IsConnectedCompleted, with UserState set to Nothing.
        ''' </summary>
        Public Overloads Sub IsConnectedAsync()
            Me.IsConnectedAsync(Nothing)
        End Sub
        
        Public Overloads Sub IsConnectedAsync(ByVal userState As Object)
            ' The delegate is created on the first IsConnectedAsync call and reused afterwards, so
            ' every IsConnected completion goes through OnIsConnectedOperationCompleted.
            If (Me.IsConnectedOperationCompleted Is Nothing) Then
                Me.IsConnectedOperationCompleted = AddressOf Me.OnIsConnectedOperationCompleted
            End If
            ' Passes an empty argument array, as IsConnected and BeginIsConnected do, because the
            ' operation takes no parameters.
            Me.InvokeAsync("IsConnected", New Object(-1) {}, Me.IsConnectedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The same dispatch as for the announcement operations. A missing handler means the
        ''' IsConnected outcome is discarded.
        ''' </summary>
        Private Sub OnIsConnectedOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsConnectedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled probe still raises this event, with Error or Cancelled
                ' set. Handlers must look at those to tell an unreachable service apart from a
                ' False answer.
                RaiseEvent IsConnectedCompleted(Me, New IsConnectedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base method and only forwards to it. Cancelling a call still raises
        ''' its completed event, with Cancelled set, so reading Result in that handler throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only when url parses as an absolute URI whose host equals localhost,
        ''' ignoring case, and whose port is at least 1024. For example, a URL on localhost port
        ''' 8080 gives True, while one on localhost with no explicit port gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing url returns False before any Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not Nothing or empty but is not an absolute URI makes the Uri
            ' constructor throw UriFormatException. This method does not catch it.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Memo_Delete results reach callers through Result. RaiseExceptionIfNecessary throws a
    ''' TargetInvocationException wrapping Error when the call failed. It throws
    ''' InvalidOperationException when the call was cancelled. Check Error and Cancelled before
    ''' reading Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Memo_DeleteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array is kept by reference as received. Element 0 holds the operation's return
        ''' value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly, so callers only receive these objects from
        ''' a completed call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores exception, cancelled and userState.
            ' RaiseExceptionIfNecessary and the Error, Cancelled and UserState properties read
            ' these values later.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading element 0 needs a results array with at least one element. After the error check
        ''' passes, an empty array raises IndexOutOfRangeException and a Nothing array raises
        ''' NullReferenceException.
        ''' </summary>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' CType raises InvalidCastException if element 0 is not a String array. A Nothing
                ' element comes back as Nothing.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of a Memo_Edit call made through the event-based path. Its Result checks
    ''' first and then casts, like Memo_DeleteCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Memo_EditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast makes no copy. The String array returned is the same instance held in
                ' results, so changing its items changes what later reads of Result return.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' DebuggerStepThroughAttribute makes the debugger step over this class's members when stepping
    ''' into Result from a handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Memo_CreateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' When Error is set, every read of Result throws again, not only the first. Cache
                ' the value only after the checks pass.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the outcome of Memo_Get. UserState stays readable even when Result would throw, so a
    ''' handler can match a failed call to its request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Memo_GetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Each read repeats the error check and the cast but returns the same array
                ' instance, so two reads are equal by reference.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the outcome of Memo_GetDontOpenClose and exposes it as a String array, like the other
    ''' Memo args classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Memo_GetDontOpenCloseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Only the array itself is cast, not its items, so a Nothing item inside the
                ' returned array is passed through as it is.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This is the only Memo args class whose Result is an Object array rather than a String array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Memo_GetMemosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The cast needs element 0 to be an array of a reference type. Each element's real type
        ''' depends on what the service sent.
        ''' </summary>
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' A String array in element 0 passes this cast through array covariance. Storing a
                ' non-String into the returned array would then raise ArrayTypeMismatchException.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_GetAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' No cast is made. The caller decides the type and must handle whatever the serializer
        ''' produced.
        ''' </summary>
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing in element 0 is returned as Nothing. A caller that then converts it to
                ' a value type with CType gets that type's default, such as 0, rather than an
                ' error.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_CreatePurchaseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Under Option Strict Off a Nothing in element 0 reads as False. A False here
                ' therefore does not prove the service returned False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_ExistsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' The value goes through Visual Basic's Boolean conversion. A String "1" in
                ' element 0 would yield True, "0" would yield False, and "yes" would raise
                ' InvalidCastException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_CreateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A failed create throws here instead of returning False, so a thrown exception
                ' and a False result are separate outcomes for a handler to handle.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_GetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' For a faulted call, reading Result throws TargetInvocationException. The
                ' original exception, for example a SoapException for a fault, is its
                ' InnerException and is also what Error returns.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_AuthenticateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' If a handler reads Result without catching what it throws, the exception
                ' propagates out of the RaiseEvent that called the handler.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_EditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No check is made here. A Nothing or empty results array is accepted and fails only
            ' when Result is read.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Reports a Boolean, like Account_CreatePurchase. The other purchase operations,
    ''' ChangePurchaseStatus, GetPurchaseHistory, GetPurchaseDetails and GetLastPurchase, return an
    ''' untyped Object, and GetLastPurchaseID returns an Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_EditPurchaseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_DeleteAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A number in element 0 converts under Visual Basic rules: 0 or 0.0 becomes False
                ' and any other number, such as 7, becomes True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_ValidateCredentialsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_EmailPasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_ChangePurchaseStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' The object stored in results is returned as the same reference, not a copy.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_GetPurchaseHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_GetPurchaseDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Returns element 0 untyped, while Account_GetLastPurchaseIDCompletedEventArgs converts its
    ''' value to Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_GetLastPurchaseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_GetLastPurchaseIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Integer conversion rounds a fraction to the nearest even integer. A Double 2.5 in
        ''' element 0 would give 2 and 3.5 would give 4, and a value outside the Integer range
        ''' raises OverflowException.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing in element 0 converts to 0 rather than raising an error, so 0 cannot
                ' be told apart from a missing value.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' DesignerCategoryAttribute with "code" makes designers open this class as code rather than as
    ''' a design surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Account_ValidateLicenseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' PromotionalCode results follow one pattern. Create, Delete and Edit return a Boolean,
    ''' GetPercentOff returns a Double and GetAll returns an untyped Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PromotionalCode_CreateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PromotionalCode_DeleteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PromotionalCode_GetPercentOffCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' An Integer such as 15 in element 0 widens to 15.0. A String is parsed as a number and
        ''' raises InvalidCastException if it is not one.
        ''' </summary>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing in element 0 converts to 0.0 under VB conversion rules.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PromotionalCode_GetAllCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PromotionalCode_EditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This is the only Products operation whose Result is a Boolean. Products_Create returns
    ''' TheServiceResponse and Products_RetrieveAll returns an Object array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Products_SubmitRequestOrDefectCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Products_CreateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As TheServiceResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' CType fails with InvalidCastException if element 0 holds any other type.
                Return CType(Me.results(0),TheServiceResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Products_RetrieveAllCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing in element 0 comes back as Nothing, not as an empty array, so callers
                ' must test for Nothing before looping.
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
End Namespace

Namespace Components
    
    Partial Public Class Service
        
        ''' <summary>
        ''' These events are raised from the On...OperationCompleted handlers. A subscription made
        ''' after a call completes will not see that call's result.
        ''' </summary>
        Public Event Announcements_CreateCompleted As Announcements_CreateCompletedEventHandler
        
        ''' <summary>
        ''' Handlers are called one after another in subscription order, as with any Visual Basic
        ''' event. If one throws, later handlers are not called and the exception leaves the
        ''' completion callback.
        ''' </summary>
        Public Event Announcements_EditCompleted As Announcements_EditCompletedEventHandler
        
        ''' <summary>
        ''' Raised for every IsConnectedAsync call that completes while a handler is attached,
        ''' including failed and cancelled calls.
        ''' </summary>
        Public Event IsConnectedCompleted As IsConnectedCompletedEventHandler
        
    End Class
    
End Namespace
