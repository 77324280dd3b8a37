' Client-side SOAP proxy methods for a remote memo and account service, added to the partial
' Service class that inherits the framework's HTTP SOAP client. Each remote operation comes in
' three forms. A blocking call uses Invoke, a Begin/End pair uses BeginInvoke and EndInvoke, and
' an event-based form has the Async method start InvokeAsync, after which a private completion
' callback wraps the framework's InvokeCompletedEventArgs in an operation-specific argument and
' raises the matching Completed event. The framework builds each request from the operation name
' string and the order of the argument array, so both must stay in step with the attributed
' method's parameter list. Each operation's callback delegate field is created on the first async
' call and then reused by every later async call on the same instance.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DranoTro.Components.Services.Central

	Partial Public Class Service
		Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
		
		''' <summary>
		''' The attribute sets the SOAP action, the request and response namespaces, literal
		''' encoding and wrapped parameters. The framework reads it from the method whose name is
		''' passed to Invoke, so renaming this method without changing that string breaks the
		''' lookup.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Memo_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function Memo_Delete(ByVal Memo_ID As String, ByVal OperationID As Integer) As String()
			' Invoke sends the request and blocks until the response arrives. A SOAP fault from
			' the server surfaces here as a SoapException, and transport failures surface as
			' WebException. The array is positional: Memo_ID becomes the first wrapped element and
			' OperationID the second.
			Dim results() As Object = Me.Invoke("Memo_Delete", New Object() {Memo_ID, OperationID})
			' Element zero holds the deserialized return value. If the response carries no array,
			' CType yields Nothing instead of throwing, so callers should check for Nothing before
			' indexing.
			Return CType(results(0),String())
		End Function
		
		''' <summary>
		''' Starts the same request without blocking. The callback runs once the response or an
		''' error arrives, and asyncState comes back through the returned IAsyncResult.
		''' </summary>
		Public Function BeginMemo_Delete(ByVal Memo_ID As String, ByVal OperationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("Memo_Delete", New Object() {Memo_ID, OperationID}, callback, asyncState)
		End Function
		
		Public Function EndMemo_Delete(ByVal asyncResult As System.IAsyncResult) As String()
			' EndInvoke waits if the call is still running and rethrows any failure captured
			' during the asynchronous request, so errors from BeginMemo_Delete appear here rather
			' than at the Begin call.
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),String())
		End Function
		
		''' <summary>
		''' Convenience overload that passes Nothing as userState, so a handler cannot tell this
		''' call's completion apart from other pending Memo_Delete calls by its state object.
		''' </summary>
		Public Overloads Sub Memo_DeleteAsync(ByVal Memo_ID As String, ByVal OperationID As Integer)
			Me.Memo_DeleteAsync(Memo_ID, OperationID, Nothing)
		End Sub
		
		Public Overloads Sub Memo_DeleteAsync(ByVal Memo_ID As String, ByVal OperationID As Integer, ByVal userState As Object)
			' The callback delegate is built once and reused, so every async Memo_Delete on this
			' instance reports through OnMemo_DeleteOperationCompleted.
			If (Me.Memo_DeleteOperationCompleted Is Nothing) Then
				Me.Memo_DeleteOperationCompleted = AddressOf Me.OnMemo_DeleteOperationCompleted
			End If
			' InvokeAsync captures the caller's synchronization context, so in a UI the completion
			' callback is posted back to the thread that started the call. userState travels
			' unchanged to the Completed event.
			Me.InvokeAsync("Memo_Delete", New Object() {Memo_ID, OperationID}, Me.Memo_DeleteOperationCompleted, userState)
		End Sub
		
		''' <summary>
		''' arg arrives from the framework as an InvokeCompletedEventArgs carrying the raw results
		''' array, any error, the cancelled flag and the caller's state.
		''' </summary>
		Private Sub OnMemo_DeleteOperationCompleted(ByVal arg As Object)
			' Memo_DeleteCompletedEvent is the hidden backing field VB creates for the
			' Memo_DeleteCompleted event. When nobody has subscribed, the outcome, including any
			' error, is dropped without building event arguments.
			If (Not (Me.Memo_DeleteCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' The whole Results array is passed on, not just element zero, so the typed event
				' argument class is where the return value gets picked out.
				RaiseEvent Memo_DeleteCompleted(Me, New Memo_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		''' <summary>
		''' Same attribute shape as Memo_Delete; only the action name differs, and the service
		''' dispatches on that name.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Memo_Edit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function Memo_Edit(ByVal Memo_ID As String, ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String) As String()
			' Eleven values in declared order: the memo fields, then the recipient array Memo_To
			' sent as one wrapped element, then Username, Password, OperationID and finally
			' Memo_Style. Adding a parameter means updating this array, the Begin array and the
			' InvokeAsync array together.
			Dim results() As Object = Me.Invoke("Memo_Edit", New Object() {Memo_ID, Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style})
			Return CType(results(0),String())
		End Function
		
		Public Function BeginMemo_Edit(ByVal Memo_ID As String, ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' This array must list the same eleven values in the same order as the blocking call,
			' because the framework maps them by position onto Memo_Edit's parameters, not onto
			' this method's.
			Return Me.BeginInvoke("Memo_Edit", New Object() {Memo_ID, Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style}, callback, asyncState)
		End Function
		
		Public Function EndMemo_Edit(ByVal asyncResult As System.IAsyncResult) As String()
			' Same EndInvoke behaviour as for Memo_Delete: it blocks until done and rethrows a
			' stored failure before element zero is cast.
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0),String())
		End Function
		
		Public Overloads Sub Memo_EditAsync(ByVal Memo_ID As String, ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String)
			' Forwards with Nothing as userState; all eleven arguments pass through unchanged to
			' the full overload.
			Me.Memo_EditAsync(Memo_ID, Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style, Nothing)
		End Sub
		
		Public Overloads Sub Memo_EditAsync(ByVal Memo_ID As String, ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String, ByVal userState As Object)
			' This delegate field belongs to Memo_Edit alone, so completions of different
			' operations never share a callback even when they run at the same time.
			If (Me.Memo_EditOperationCompleted Is Nothing) Then
				Me.Memo_EditOperationCompleted = AddressOf Me.OnMemo_EditOperationCompleted
			End If
			' Same eleven-value order again; a mismatch here would only show up on the event-based
			' path.
			Me.InvokeAsync("Memo_Edit", New Object() {Memo_ID, Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style}, Me.Memo_EditOperationCompleted, userState)
		End Sub
		
		Private Sub OnMemo_EditOperationCompleted(ByVal arg As Object)
			If (Not (Me.Memo_EditCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' Builds Memo_EditCompletedEventArgs from the four framework values, in the same
				' order as the other completion callbacks.
				RaiseEvent Memo_EditCompleted(Me, New Memo_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Memo_Create", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function Memo_Create(ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String) As String()
			' Ten values: the Memo_Edit array without the leading Memo_ID. A shift by one position
			' here would send each field into its neighbour's slot, for example the title as the
			' body.
			Dim results() As Object = Me.Invoke("Memo_Create", New Object() {Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style})
			Return CType(results(0),String())
		End Function
		
		Public Function BeginMemo_Create(ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Same ten positional values as the blocking call, plus the callback and state for the
			' asynchronous pattern.
			Return Me.BeginInvoke("Memo_Create", New Object() {Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style}, callback, asyncState)
		End Function
		
		Public Function EndMemo_Create(ByVal asyncResult As System.IAsyncResult) As String()
			Dim results() As Object = Me.EndInvoke(asyncResult)
			' Casts element zero to a string array after EndInvoke has rethrown any failure from
			' the request.
			Return CType(results(0),String())
		End Function
		
		Public Overloads Sub Memo_CreateAsync(ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String)
			' Passes Nothing as userState to the full overload.
			Me.Memo_CreateAsync(Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style, Nothing)
		End Sub
		
		Public Overloads Sub Memo_CreateAsync(ByVal Memo_Title As String, ByVal Memo_Body As String, ByVal Memo_Index As Integer, ByVal Memo_Data As String, ByVal Memo_Date As String, ByVal Memo_To() As String, ByVal Username As String, ByVal Password As String, ByVal OperationID As Integer, ByVal Memo_Style As String, ByVal userState As Object)
			' Memo_Create has its own lazily built callback field, separate from Memo_Edit's, even
			' though most of the arguments match.
			If (Me.Memo_CreateOperationCompleted Is Nothing) Then
				Me.Memo_CreateOperationCompleted = AddressOf Me.OnMemo_CreateOperationCompleted
			End If
			Me.InvokeAsync("Memo_Create", New Object() {Memo_Title, Memo_Body, Memo_Index, Memo_Data, Memo_Date, Memo_To, Username, Password, OperationID, Memo_Style}, Me.Memo_CreateOperationCompleted, userState)
		End Sub
		
		Private Sub OnMemo_CreateOperationCompleted(ByVal arg As Object)
			If (Not (Me.Memo_CreateCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' Raises Memo_CreateCompleted only when the backing field shows at least one
				' subscriber.
				RaiseEvent Memo_CreateCompleted(Me, New Memo_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Memo_Get", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function Memo_Get(ByVal Memo_Id As String, ByVal EmailOrGroup As String, ByVal Username As String, ByVal Password As String) As String()
			' Four positional strings: Memo_Id, EmailOrGroup, then the two credential values.
			Dim results() As Object = Me.Invoke("Memo_Get", New Object() {Memo_Id, EmailOrGroup, Username, Password})
			Return CType(results(0),String())
		End Function
		
		Public Function BeginMemo_Get(ByVal Memo_Id As String, ByVal EmailOrGroup As String, ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Same four values in the same order as the blocking Memo_Get.
			Return Me.BeginInvoke("Memo_Get", New Object() {Memo_Id, EmailOrGroup, Username, Password}, callback, asyncState)
		End Function
		
		Public Function EndMemo_Get(ByVal asyncResult As System.IAsyncResult) As String()
			Dim results() As Object = Me.EndInvoke(asyncResult)
			' Returns a string array, or Nothing when the reply carries no array.
			Return CType(results(0),String())
		End Function
		
		Public Overloads Sub Memo_GetAsync(ByVal Memo_Id As String, ByVal EmailOrGroup As String, ByVal Username As String, ByVal Password As String)
			Me.Memo_GetAsync(Memo_Id, EmailOrGroup, Username, Password, Nothing)
		End Sub
		
		Public Overloads Sub Memo_GetAsync(ByVal Memo_Id As String, ByVal EmailOrGroup As String, ByVal Username As String, ByVal Password As String, ByVal userState As Object)
			' Memo_Get's callback field is created on first use and reused for every later
			' Memo_GetAsync on this instance.
			If (Me.Memo_GetOperationCompleted Is Nothing) Then
				Me.Memo_GetOperationCompleted = AddressOf Me.OnMemo_GetOperationCompleted
			End If
			Me.InvokeAsync("Memo_Get", New Object() {Memo_Id, EmailOrGroup, Username, Password}, Me.Memo_GetOperationCompleted, userState)
		End Sub
		
		Private Sub OnMemo_GetOperationCompleted(ByVal arg As Object)
			If (Not (Me.Memo_GetCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' Raises Memo_GetCompleted on the context captured when Memo_GetAsync started.
				RaiseEvent Memo_GetCompleted(Me, New Memo_GetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Memo_GetDontOpenClose", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function Memo_GetDontOpenClose(ByVal Memo_Id As String) As String()
			' Only the memo ID is sent; unlike Memo_Get, this request carries no credential
			' values.
			Dim results() As Object = Me.Invoke("Memo_GetDontOpenClose", New Object() {Memo_Id})
			Return CType(results(0),String())
		End Function
		
		Public Function BeginMemo_GetDontOpenClose(ByVal Memo_Id As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Single-element argument array, matching the one parameter of the blocking method.
			Return Me.BeginInvoke("Memo_GetDontOpenClose", New Object() {Memo_Id}, callback, asyncState)
		End Function
		
		Public Function EndMemo_GetDontOpenClose(ByVal asyncResult As System.IAsyncResult) As String()
			Dim results() As Object = Me.EndInvoke(asyncResult)
			' Casts element zero to a string array once EndInvoke returns.
			Return CType(results(0),String())
		End Function
		
		Public Overloads Sub Memo_GetDontOpenCloseAsync(ByVal Memo_Id As String)
			Me.Memo_GetDontOpenCloseAsync(Memo_Id, Nothing)
		End Sub
		
		Public Overloads Sub Memo_GetDontOpenCloseAsync(ByVal Memo_Id As String, ByVal userState As Object)
			' Gets its own callback field, created the first time this async form is called.
			If (Me.Memo_GetDontOpenCloseOperationCompleted Is Nothing) Then
				Me.Memo_GetDontOpenCloseOperationCompleted = AddressOf Me.OnMemo_GetDontOpenCloseOperationCompleted
			End If
			Me.InvokeAsync("Memo_GetDontOpenClose", New Object() {Memo_Id}, Me.Memo_GetDontOpenCloseOperationCompleted, userState)
		End Sub
		
		Private Sub OnMemo_GetDontOpenCloseOperationCompleted(ByVal arg As Object)
			If (Not (Me.Memo_GetDontOpenCloseCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' Wraps the framework results in Memo_GetDontOpenCloseCompletedEventArgs for
				' subscribers.
				RaiseEvent Memo_GetDontOpenCloseCompleted(Me, New Memo_GetDontOpenCloseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Memo_GetMemos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function Memo_GetMemos(ByVal EmailsOrGroups() As String, ByVal Username As String, ByVal Password As String) As Object()
			' EmailsOrGroups travels as a single array element of the request, followed by the
			' credentials.
			Dim results() As Object = Me.Invoke("Memo_GetMemos", New Object() {EmailsOrGroups, Username, Password})
			' Unlike the memo calls above, the result is cast to Object(), so each element keeps
			' whatever runtime type the XML serializer produced and callers must test or cast each
			' one.
			Return CType(results(0),Object())
		End Function
		
		Public Function BeginMemo_GetMemos(ByVal EmailsOrGroups() As String, ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Same three values, in the same order, as the blocking call.
			Return Me.BeginInvoke("Memo_GetMemos", New Object() {EmailsOrGroups, Username, Password}, callback, asyncState)
		End Function
		
		Public Function EndMemo_GetMemos(ByVal asyncResult As System.IAsyncResult) As Object()
			Dim results() As Object = Me.EndInvoke(asyncResult)
			' Same Object() cast as the blocking form; the elements themselves are not converted.
			Return CType(results(0),Object())
		End Function
		
		Public Overloads Sub Memo_GetMemosAsync(ByVal EmailsOrGroups() As String, ByVal Username As String, ByVal Password As String)
			Me.Memo_GetMemosAsync(EmailsOrGroups, Username, Password, Nothing)
		End Sub
		
		Public Overloads Sub Memo_GetMemosAsync(ByVal EmailsOrGroups() As String, ByVal Username As String, ByVal Password As String, ByVal userState As Object)
			' Memo_GetMemos has its own callback field, built once per instance.
			If (Me.Memo_GetMemosOperationCompleted Is Nothing) Then
				Me.Memo_GetMemosOperationCompleted = AddressOf Me.OnMemo_GetMemosOperationCompleted
			End If
			Me.InvokeAsync("Memo_GetMemos", New Object() {EmailsOrGroups, Username, Password}, Me.Memo_GetMemosOperationCompleted, userState)
		End Sub
		
		Private Sub OnMemo_GetMemosOperationCompleted(ByVal arg As Object)
			If (Not (Me.Memo_GetMemosCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' Passes the untouched Results array on, so the event argument class sees the same
				' Object() payload as the blocking call.
				RaiseEvent Memo_GetMemosCompleted(Me, New Memo_GetMemosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_GetAccounts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function Account_GetAccounts(ByVal AssemblySecurityKey As String) As Object
			' The key is the only argument sent.
			Dim results() As Object = Me.Invoke("Account_GetAccounts", New Object() {AssemblySecurityKey})
			' results(0) is returned without any cast, so the caller receives the serializer's raw
			' object and must know its shape.
			Return results(0)
		End Function
		
		Public Function BeginAccount_GetAccounts(ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Starts the same one-argument request without blocking.
			Return Me.BeginInvoke("Account_GetAccounts", New Object() {AssemblySecurityKey}, callback, asyncState)
		End Function
		
		Public Function EndAccount_GetAccounts(ByVal asyncResult As System.IAsyncResult) As Object
			Dim results() As Object = Me.EndInvoke(asyncResult)
			' Same uncast return as the blocking form, after EndInvoke has rethrown any failure.
			Return results(0)
		End Function
		
		Public Overloads Sub Account_GetAccountsAsync(ByVal AssemblySecurityKey As String)
			Me.Account_GetAccountsAsync(AssemblySecurityKey, Nothing)
		End Sub
		
		Public Overloads Sub Account_GetAccountsAsync(ByVal AssemblySecurityKey As String, ByVal userState As Object)
			' Callback field for this operation, created once on first use.
			If (Me.Account_GetAccountsOperationCompleted Is Nothing) Then
				Me.Account_GetAccountsOperationCompleted = AddressOf Me.OnAccount_GetAccountsOperationCompleted
			End If
			Me.InvokeAsync("Account_GetAccounts", New Object() {AssemblySecurityKey}, Me.Account_GetAccountsOperationCompleted, userState)
		End Sub
		
		Private Sub OnAccount_GetAccountsOperationCompleted(ByVal arg As Object)
			If (Not (Me.Account_GetAccountsCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' Raises Account_GetAccountsCompleted with the framework values wrapped in the
				' typed argument class.
				RaiseEvent Account_GetAccountsCompleted(Me, New Account_GetAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_CreatePurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
		Public Function Account_CreatePurchase(ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal [Date] As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal AssemblySecurityKey As String) As Boolean
			' Fourteen string values in declared order, ending with AssemblySecurityKey. [Date] is
			' bracketed only because Date is a VB keyword.
			Dim results() As Object = Me.Invoke("Account_CreatePurchase", New Object() {Email, LicensePackage, Product, Price, [Date], CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, AssemblySecurityKey})
			' CType unboxes the service's boolean reply. A Nothing element would convert to False
			' instead of throwing, so a False result alone does not separate a False reply from an
			' empty one.
			Return CType(results(0),Boolean)
		End Function
		
		Public Function BeginAccount_CreatePurchase(ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal [Date] As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Must mirror the fourteen-value order of the blocking call exactly, because every
			' value is a string and a swap would not fail to serialize.
			Return Me.BeginInvoke("Account_CreatePurchase", New Object() {Email, LicensePackage, Product, Price, [Date], CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, AssemblySecurityKey}, callback, asyncState)
		End Function
		
		Public Function EndAccount_CreatePurchase(ByVal asyncResult As System.IAsyncResult) As Boolean
			Dim results() As Object = Me.EndInvoke(asyncResult)
			' Same Boolean conversion as the blocking form, applied after EndInvoke.
			Return CType(results(0),Boolean)
		End Function
		
		Public Overloads Sub Account_CreatePurchaseAsync(ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal [Date] As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal AssemblySecurityKey As String)
			' Forwards all fourteen values with Nothing as userState.
			Me.Account_CreatePurchaseAsync(Email, LicensePackage, Product, Price, [Date], CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, AssemblySecurityKey, Nothing)
		End Sub
		
		Public Overloads Sub Account_CreatePurchaseAsync(ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal [Date] As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
			' The callback field is filled the same way as for the memo operations and handed to
			' InvokeAsync, which calls it when the purchase request finishes.
			If (Me.Account_CreatePurchaseOperationCompleted Is Nothing) Then
				Me.Account_CreatePurchaseOperationCompleted = AddressOf Me.OnAccount_CreatePurchaseOperationCompleted
			End If
			' Same fourteen-value order as the blocking and Begin forms.
			Me.InvokeAsync("Account_CreatePurchase", New Object() {Email, LicensePackage, Product, Price, [Date], CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, AssemblySecurityKey}, Me.Account_CreatePurchaseOperationCompleted, userState)
		End Sub
		
		''' <summary>
		''' Declaring each event gives VB a hidden backing field named with an Event suffix, the
		''' same kind of field the completion callbacks in this class test before raising. Each
		''' handler type fixes the argument class its subscribers receive.
		''' </summary>
		Public Event KnowledgeBase_GetLastThreeItemsCompleted As KnowledgeBase_GetLastThreeItemsCompletedEventHandler
		
		Public Event KnowledgeBase_GetItemsCompleted As KnowledgeBase_GetItemsCompletedEventHandler
		
		''' <summary>
		''' A separate event from KnowledgeBase_SearchDBCompleted, with its own handler type, so
		''' subscribing to one does not deliver the other's results.
		''' </summary>
		Public Event KnowledgeBase_SearchCompleted As KnowledgeBase_SearchCompletedEventHandler
		
		Public Event KnowledgeBase_GetRandomTestimonialCompleted As KnowledgeBase_GetRandomTestimonialCompletedEventHandler
		
		Public Event KnowledgeBase_DeleteCompleted As KnowledgeBase_DeleteCompletedEventHandler
		
		''' <summary>
		''' Last event declared in this part of the class; like the others, it is raised only
		''' through the event-based async path, not by the blocking or Begin/End calls.
		''' </summary>
		Public Event KnowledgeBase_SearchDBCompleted As KnowledgeBase_SearchDBCompletedEventHandler
		
	End Class
	
End Namespace
