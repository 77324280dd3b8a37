' Calls remote memo and account operations over SOAP through the base SoapHttpClientProtocol,
' offering each operation in three forms that reach the same server operation. The blocking form
' calls Invoke and casts the first element of the returned array. The Begin/End pair wraps
' BeginInvoke and EndInvoke, so the caller keeps the IAsyncResult and must hand it back to End to
' get the value or the fault. The Async form calls InvokeAsync and reports through a Completed
' event: it lazily caches a callback delegate in an instance field, and the matching
' On...OperationCompleted handler rewraps the base InvokeCompletedEventArgs into an
' operation-specific args type. In every form the operation name string and the order of the
' object array must match the attributed method's signature, because the base class finds the
' method by that name and maps values to request elements by position.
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
        Public Event KnowledgeBase_GetItemsCompleted As KnowledgeBase_GetItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event KnowledgeBase_SearchCompleted As KnowledgeBase_SearchCompletedEventHandler
        
        '''<remarks/>
        Public Event KnowledgeBase_GetRandomTestimonialCompleted As KnowledgeBase_GetRandomTestimonialCompletedEventHandler
        
        '''<remarks/>
        Public Event KnowledgeBase_DeleteCompleted As KnowledgeBase_DeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event KnowledgeBase_SearchDBCompleted As KnowledgeBase_SearchDBCompletedEventHandler
        
        '''<remarks/>
        Public Event Announcements_GetItemsCompleted As Announcements_GetItemsCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Memo_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Memo_Delete(ByVal Memo_ID As String, ByVal OperationID As Integer) As String()
            ' Invoke blocks until the response arrives and throws on a SOAP fault or transport
            ' error, so a failed delete surfaces as an exception rather than as an empty array.
            ' The name passed must be exactly this method's name, since the base class resolves
            ' the SOAP action and namespaces from the attribute on the method with that name.
            Dim results() As Object = Me.Invoke("Memo_Delete", New Object() {Memo_ID, OperationID})
            ' Element 0 of the result array is the operation's return value. A nil response yields
            ' Nothing here, which CType passes through as a Nothing array, so callers must check
            ' for Nothing before indexing.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Function BeginMemo_Delete(ByVal Memo_ID As String, ByVal OperationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array mirrors the blocking call element for element: Memo_ID first,
            ' then OperationID. Swapping them would send each value under the wrong request
            ' element.
            Return Me.BeginInvoke("Memo_Delete", New Object() {Memo_ID, OperationID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMemo_Delete(ByVal asyncResult As System.IAsyncResult) As String()
            ' EndInvoke waits if the call is still running and rethrows any fault raised during
            ' the call, so this is where errors from BeginMemo_Delete appear. It must receive the
            ' IAsyncResult returned by that Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast matches the blocking form, so both paths give callers the same String array
            ' shape.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Memo_DeleteAsync(ByVal Memo_ID As String, ByVal OperationID As Integer)
            ' Passing Nothing as userState means this call cannot be singled out later for
            ' cancellation by token.
            Me.Memo_DeleteAsync(Memo_ID, OperationID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Memo_DeleteAsync(ByVal Memo_ID As String, ByVal OperationID As Integer, ByVal userState As Object)
            ' The delegate is created only on the first asynchronous delete and then reused for
            ' every later one on this instance, which avoids allocating a new delegate per call.
            If (Me.Memo_DeleteOperationCompleted Is Nothing) Then
                Me.Memo_DeleteOperationCompleted = AddressOf Me.OnMemo_DeleteOperationCompleted
            End If
            ' InvokeAsync returns at once; the cached delegate runs on completion through the
            ' synchronization context captured at this call, so a UI caller gets the event on its
            ' own thread. A non-Nothing userState must not already belong to a pending call on
            ' this instance, or the base class rejects it.
            Me.InvokeAsync("Memo_Delete", New Object() {Memo_ID, OperationID}, Me.Memo_DeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion from the base class as a plain Object, which is always an
        ''' InvokeCompletedEventArgs for calls started by Memo_DeleteAsync.
        ''' </summary>
        Private Sub OnMemo_DeleteOperationCompleted(ByVal arg As Object)
            ' Memo_DeleteCompletedEvent is the hidden delegate field VB creates for the
            ' Memo_DeleteCompleted event. Because Is binds tighter than Not, the test reads as "a
            ' handler is attached", which skips the cast and allocation when nobody listens.
            If (Not (Me.Memo_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so a
                ' handler must test Error and Cancelled before reading the result, or the args
                ' type will refuse to yield a value from a failed call.
                RaiseEvent Memo_DeleteCompleted(Me, New Memo_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Memo_Edit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Memo_Edit(ByVal Memo_ID As String, ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String) As String()
            ' Eleven values go out in signature order, with Memo_ID first and Memo_Style last; the
            ' recipient list Memo_To travels as one String array element rather than being spread
            ' into separate entries. Username and Password are sent with every edit request.
            Dim results() As Object = Me.Invoke("Memo_Edit", New Object() {Memo_ID, Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style})
            ' As with delete, the first element is the String array the server returned, or
            ' Nothing when the response carried none.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Function BeginMemo_Edit(ByVal Memo_ID As String, ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form sends the same eleven-element array as Memo_Edit; any
            ' parameter added to one form must be added at the same position in all three forms.
            Return Me.BeginInvoke("Memo_Edit", New Object() {Memo_ID, Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMemo_Edit(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Faults from the edit request are rethrown here rather than in BeginMemo_Edit.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Memo_EditAsync(ByVal Memo_ID As String, ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String)
            ' Delegates to the full overload with a Nothing userState, so all asynchronous edits
            ' share the same completion path.
            Me.Memo_EditAsync(Memo_ID, Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Memo_EditAsync(ByVal Memo_ID As String, ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String, ByVal userState As Object)
            ' The cached edit delegate is separate from the delete one, so completions of
            ' different operations are never routed to the wrong event.
            If (Me.Memo_EditOperationCompleted Is Nothing) Then
                Me.Memo_EditOperationCompleted = AddressOf Me.OnMemo_EditOperationCompleted
            End If
            ' The argument array must stay identical to the one in Memo_Edit; the server sees no
            ' difference between the synchronous and event-based paths.
            Me.InvokeAsync("Memo_Edit", New Object() {Memo_ID, Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style}, Me.Memo_EditOperationCompleted, userState)
        End Sub
        
        Private Sub OnMemo_EditOperationCompleted(ByVal arg As Object)
            ' Testing the hidden event field first means an edit finished with no subscribers
            ' completes silently, including when it failed.
            If (Not (Me.Memo_EditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The new args object wraps the raw result array; the edit result is read from it
                ' only after the handler has checked Error.
                RaiseEvent Memo_EditCompleted(Me, New Memo_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Memo_Create", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Memo_Create(ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String) As String()
            ' Memo_Create takes the same arguments as Memo_Edit except Memo_ID, so the array has
            ' ten elements and every value sits one position earlier. For example, Memo_Title is
            ' element 0 here but element 1 in the edit request.
            Dim results() As Object = Me.Invoke("Memo_Create", New Object() {Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Function BeginMemo_Create(ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same ten-element order as Memo_Create so both paths build identical
            ' requests.
            Return Me.BeginInvoke("Memo_Create", New Object() {Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMemo_Create(ByVal asyncResult As System.IAsyncResult) As String()
            ' Any fault from the create request is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Memo_CreateAsync(ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String)
            ' A Nothing userState leaves this create call untracked for cancellation by token, as
            ' with the other short overloads.
            Me.Memo_CreateAsync(Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Memo_CreateAsync(ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String, ByVal userState As Object)
            ' The create completion delegate is built once per instance and reused for every later
            ' create.
            If (Me.Memo_CreateOperationCompleted Is Nothing) Then
                Me.Memo_CreateOperationCompleted = AddressOf Me.OnMemo_CreateOperationCompleted
            End If
            ' Completion comes back through OnMemo_CreateOperationCompleted on the captured
            ' synchronization context.
            Me.InvokeAsync("Memo_Create", New Object() {Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style}, Me.Memo_CreateOperationCompleted, userState)
        End Sub
        
        Private Sub OnMemo_CreateOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to Memo_CreateCompleted, the result of the create, and any
            ' error, is dropped.
            If (Not (Me.Memo_CreateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded exactly as the base class reported them.
                RaiseEvent Memo_CreateCompleted(Me, New Memo_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Memo_Get", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Memo_Get(ByVal Memo_Id As String, ByVal EmailOrGroup As String, ByVal Username As String, ByVal Password As String) As String()
            ' Memo_Get sends the memo id and the EmailOrGroup value, plus the credentials, in that
            ' order; all four are plain strings.
            Dim results() As Object = Me.Invoke("Memo_Get", New Object() {Memo_Id, EmailOrGroup, Username, Password})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Function BeginMemo_Get(ByVal Memo_Id As String, ByVal EmailOrGroup As String, ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four-element order as Memo_Get.
            Return Me.BeginInvoke("Memo_Get", New Object() {Memo_Id, EmailOrGroup, Username, Password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMemo_Get(ByVal asyncResult As System.IAsyncResult) As String()
            ' EndInvoke rethrows any fault, so a failed lookup surfaces here rather than as a
            ' Nothing array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Memo_GetAsync(ByVal Memo_Id As String, ByVal EmailOrGroup As String, ByVal Username As String, ByVal Password As String)
            ' Short overload with a Nothing userState.
            Me.Memo_GetAsync(Memo_Id, EmailOrGroup, Username, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Memo_GetAsync(ByVal Memo_Id As String, ByVal EmailOrGroup As String, ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            ' This delegate field serves only Memo_Get; Memo_GetDontOpenClose caches its own.
            If (Me.Memo_GetOperationCompleted Is Nothing) Then
                Me.Memo_GetOperationCompleted = AddressOf Me.OnMemo_GetOperationCompleted
            End If
            ' The four values here must match Memo_Get's order, or the server receives the
            ' credentials under the wrong elements.
            Me.InvokeAsync("Memo_Get", New Object() {Memo_Id, EmailOrGroup, Username, Password}, Me.Memo_GetOperationCompleted, userState)
        End Sub
        
        Private Sub OnMemo_GetOperationCompleted(ByVal arg As Object)
            ' Skips building the args when Memo_GetCompleted has no handler.
            If (Not (Me.Memo_GetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Memo_GetCompleted(Me, New Memo_GetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Memo_GetDontOpenClose", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Memo_GetDontOpenClose(ByVal Memo_Id As String) As String()
            ' Unlike Memo_Get, this request carries only the memo id, with no recipient filter and
            ' no credentials.
            Dim results() As Object = Me.Invoke("Memo_GetDontOpenClose", New Object() {Memo_Id})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Function BeginMemo_GetDontOpenClose(ByVal Memo_Id As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Single-element argument array, as in the blocking form.
            Return Me.BeginInvoke("Memo_GetDontOpenClose", New Object() {Memo_Id}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMemo_GetDontOpenClose(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result keeps the same String array shape as Memo_Get.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Memo_GetDontOpenCloseAsync(ByVal Memo_Id As String)
            ' Short overload with a Nothing userState.
            Me.Memo_GetDontOpenCloseAsync(Memo_Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Memo_GetDontOpenCloseAsync(ByVal Memo_Id As String, ByVal userState As Object)
            ' This completion delegate is cached once per instance, like the others.
            If (Me.Memo_GetDontOpenCloseOperationCompleted Is Nothing) Then
                Me.Memo_GetDontOpenCloseOperationCompleted = AddressOf Me.OnMemo_GetDontOpenCloseOperationCompleted
            End If
            ' Completion is routed to OnMemo_GetDontOpenCloseOperationCompleted.
            Me.InvokeAsync("Memo_GetDontOpenClose", New Object() {Memo_Id}, Me.Memo_GetDontOpenCloseOperationCompleted, userState)
        End Sub
        
        Private Sub OnMemo_GetDontOpenCloseOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when Memo_GetDontOpenCloseCompleted has no subscriber.
            If (Not (Me.Memo_GetDontOpenCloseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Memo_GetDontOpenCloseCompleted(Me, New Memo_GetDontOpenCloseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Memo_GetMemos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Memo_GetMemos(ByVal EmailsOrGroups() As String, ByVal Username As String, ByVal Password As String) As Object()
            ' The recipients go out as one String array, followed by the credentials, so a list of
            ' any length, including an empty one, is a single request element.
            Dim results() As Object = Me.Invoke("Memo_GetMemos", New Object() {EmailsOrGroups, Username, Password})
            ' Unlike the other memo calls this returns an Object array, whose elements are
            ' whatever the serializer produced, so callers must cast each one after checking its
            ' type.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginMemo_GetMemos(ByVal EmailsOrGroups() As String, ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-element layout as Memo_GetMemos.
            Return Me.BeginInvoke("Memo_GetMemos", New Object() {EmailsOrGroups, Username, Password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMemo_GetMemos(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same Object array cast as the blocking form, rethrowing the server fault if the
            ' call failed.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Memo_GetMemosAsync(ByVal EmailsOrGroups() As String, ByVal Username As String, ByVal Password As String)
            ' Short overload with a Nothing userState.
            Me.Memo_GetMemosAsync(EmailsOrGroups, Username, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Memo_GetMemosAsync(ByVal EmailsOrGroups() As String, ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            ' The GetMemos completion delegate is cached once per instance and then reused.
            If (Me.Memo_GetMemosOperationCompleted Is Nothing) Then
                Me.Memo_GetMemosOperationCompleted = AddressOf Me.OnMemo_GetMemosOperationCompleted
            End If
            ' The three values must keep the order used in Memo_GetMemos.
            Me.InvokeAsync("Memo_GetMemos", New Object() {EmailsOrGroups, Username, Password}, Me.Memo_GetMemosOperationCompleted, userState)
        End Sub
        
        Private Sub OnMemo_GetMemosOperationCompleted(ByVal arg As Object)
            ' Raises Memo_GetMemosCompleted only when a handler is attached.
            If (Not (Me.Memo_GetMemosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Memo_GetMemosCompleted(Me, New Memo_GetMemosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_GetAccounts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_GetAccounts(ByVal AssemblySecurityKey As String) As Object
            ' The only argument is AssemblySecurityKey, sent as a plain string element.
            Dim results() As Object = Me.Invoke("Account_GetAccounts", New Object() {AssemblySecurityKey})
            ' The result is returned uncast as Object, so its runtime type depends entirely on
            ' what the serializer produced, and the caller must test it before use.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_GetAccounts(ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-element argument array as the blocking call.
            Return Me.BeginInvoke("Account_GetAccounts", New Object() {AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_GetAccounts(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returned uncast, as in Account_GetAccounts.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_GetAccountsAsync(ByVal AssemblySecurityKey As String)
            ' Short overload with a Nothing userState.
            Me.Account_GetAccountsAsync(AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_GetAccountsAsync(ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The completion delegate for account listing is cached on first use.
            If (Me.Account_GetAccountsOperationCompleted Is Nothing) Then
                Me.Account_GetAccountsOperationCompleted = AddressOf Me.OnAccount_GetAccountsOperationCompleted
            End If
            ' Completion is routed to OnAccount_GetAccountsOperationCompleted.
            Me.InvokeAsync("Account_GetAccounts", New Object() {AssemblySecurityKey}, Me.Account_GetAccountsOperationCompleted, userState)
        End Sub
        
        Private Sub OnAccount_GetAccountsOperationCompleted(ByVal arg As Object)
            ' Account_GetAccountsCompletedEvent is the hidden field behind
            ' Account_GetAccountsCompleted; the test avoids work when nobody listens.
            If (Not (Me.Account_GetAccountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Account_GetAccountsCompleted(Me, New Account_GetAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_CreatePurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_CreatePurchase(ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal [Date] As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Fourteen string values go out in signature order, from Email through
            ' AssemblySecurityKey; every field, including Price and [Date], is a string, so any
            ' formatting is left to the caller. The brackets on [Date] only escape the VB keyword;
            ' the request element is still named Date.
            Dim results() As Object = Me.Invoke("Account_CreatePurchase", New Object() {Email, LicensePackage, Product, Price, [Date], CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, AssemblySecurityKey})
            ' CType turns the first result into a Boolean; a Nothing element converts to False
            ' under VB rules, so a missing value looks the same as a refused purchase.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginAccount_CreatePurchase(ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal [Date] As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must match Account_CreatePurchase element for element, since all fourteen
            ' values are strings and a misordering would not be caught by type.
            Return Me.BeginInvoke("Account_CreatePurchase", New Object() {Email, LicensePackage, Product, Price, [Date], CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccount_CreatePurchase(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Faults are rethrown here; only a completed call yields the Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Account_CreatePurchaseAsync(ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal [Date] As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal AssemblySecurityKey As String)
            ' Short overload with a Nothing userState.
            Me.Account_CreatePurchaseAsync(Email, LicensePackage, Product, Price, [Date], CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, AssemblySecurityKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Account_CreatePurchaseAsync(ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal [Date] As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
            ' The purchase completion delegate is created once and reused for later purchases on
            ' this instance.
            If (Me.Account_CreatePurchaseOperationCompleted Is Nothing) Then
                Me.Account_CreatePurchaseOperationCompleted = AddressOf Me.OnAccount_CreatePurchaseOperationCompleted
            End If
            ' Sends the same fourteen-element array as the blocking form and returns before the
            ' server replies.
            Me.InvokeAsync("Account_CreatePurchase", New Object() {Email, LicensePackage, Product, Price, [Date], CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, AssemblySecurityKey}, Me.Account_CreatePurchaseOperationCompleted, userState)
        End Sub
        
        Private Sub OnAccount_CreatePurchaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.Account_CreatePurchaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapped args carry the Boolean result together with Error and Cancelled,
                ' which handlers must check first.
                RaiseEvent Account_CreatePurchaseCompleted(Me, New Account_CreatePurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
