' Client-side proxy methods for the account operations of a SOAP web service, added to the partial
' Service class, which derives from SoapHttpClientProtocol. Each operation appears in up to three
' call styles, and every style goes through the base class: a blocking call through Invoke, a
' Begin/End pair for IAsyncResult callers, and an event-based Async overload that reports through
' a matching Completed event. Each style packs the arguments into an Object array in declared
' parameter order and reads the service's return value from element 0 of the result array. The
' event-based path stores a completion callback per operation in a field, creates it on first use
' and reuses it on later calls.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Components

	Partial Public Class Service
		Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

		''' <summary>
		''' The SOAP action and namespaces in this attribute must match the service contract. Invoke
		''' finds this attribute through the method name passed to it, so the string in Invoke, the
		''' method name and the attribute must change together. With Wrapped literal style each
		''' parameter name becomes an XML element name, so renaming Email or AssemblySecurityKey
		''' changes the message the service receives.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_Exists", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		Public Function Account_Exists(ByVal Email As String, ByVal AssemblySecurityKey As String) As Boolean
			' Blocks until the HTTP response arrives. A SOAP fault or transport failure surfaces
			' as an exception thrown from Invoke rather than as a False result.
			Dim results() As Object = Me.Invoke("Account_Exists", New Object() {Email, AssemblySecurityKey})
			' Element 0 of the result array holds the operation's return value. If it comes back
			' as Nothing, CType converts it to False, so an empty response reads the same as "no
			' such account".
			Return CType(results(0), Boolean)
		End Function

		''' <summary>
		''' Starts the same request without blocking. The callback runs when the request completes,
		''' and asyncState is handed back on the IAsyncResult. The base class serializes the array
		''' against the Account_Exists signature, so the order must match that method.
		''' </summary>
		Public Function BeginAccount_Exists(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("Account_Exists", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
		End Function

		''' <summary>
		''' Takes the IAsyncResult returned by BeginAccount_Exists. EndInvoke waits if the request
		''' is still running and rethrows any failure that occurred during it.
		''' </summary>
		Public Function EndAccount_Exists(ByVal asyncResult As System.IAsyncResult) As Boolean
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0), Boolean)
		End Function

		''' <summary>
		''' Forwards Nothing as userState, so handlers of Account_ExistsCompleted cannot tell apart
		''' results from calls made through this overload.
		''' </summary>
		Public Overloads Sub Account_ExistsAsync(ByVal Email As String, ByVal AssemblySecurityKey As String)
			Me.Account_ExistsAsync(Email, AssemblySecurityKey, Nothing)
		End Sub

		Public Overloads Sub Account_ExistsAsync(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
			' The completion delegate is built once per client instance and cached in this field.
			' Later calls reuse the same callback instead of allocating a new one.
			If (Me.Account_ExistsOperationCompleted Is Nothing) Then
				Me.Account_ExistsOperationCompleted = AddressOf Me.OnAccount_ExistsOperationCompleted
			End If
			' InvokeAsync returns at once and later runs the cached callback through the
			' synchronization context captured at this call, so in a UI application the Completed
			' event fires on the calling thread. The base class tracks pending calls by userState,
			' so overlapping calls need distinct values, and CancelAsync takes that same value.
			Me.InvokeAsync("Account_Exists", New Object() {Email, AssemblySecurityKey}, Me.Account_ExistsOperationCompleted, userState)
		End Sub

		Private Sub OnAccount_ExistsOperationCompleted(ByVal arg As Object)
			' VB keeps a backing delegate for the Account_ExistsCompleted event, and it is Nothing
			' while no handler is attached. In that case no event args are built and the result of
			' the call is dropped.
			If (Not (Me.Account_ExistsCompletedEvent) Is Nothing) Then
				' The base class hands this callback an InvokeCompletedEventArgs as a plain
				' Object. That object carries the raw result array, any error, the cancelled flag
				' and the caller's userState.
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' All four values are forwarded unchanged, so a failed or cancelled call still
				' raises the event. Handlers must check Error and Cancelled before reading the
				' result.
				RaiseEvent Account_ExistsCompleted(Me, New Account_ExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' Thirteen string parameters map to thirteen child elements of the request, in exactly
		''' this order, with AssemblySecurityKey last.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_Create", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		Public Function Account_Create(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal Password As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String) As Boolean
			' The array mirrors the parameter list, from FirstName at index 0 to
			' AssemblySecurityKey at index 12. Every entry is a String, so moving one would put a
			' value into the wrong element with no type error to reveal it.
			Dim results() As Object = Me.Invoke("Account_Create", New Object() {FirstName, LastName, Email, Password, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey})
			' The Boolean comes straight from the service, and a Nothing result converts to False
			' here.
			Return CType(results(0), Boolean)
		End Function

		''' <summary>
		''' Sends the same thirteen values in the same order as Account_Create. The callback and
		''' asyncState stay on the client and are not sent to the service.
		''' </summary>
		Public Function BeginAccount_Create(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal Password As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("Account_Create", New Object() {FirstName, LastName, Email, Password, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey}, callback, asyncState)
		End Function

		''' <summary>
		''' Ends a call begun with BeginAccount_Create and converts element 0 the same way the
		''' blocking call does.
		''' </summary>
		Public Function EndAccount_Create(ByVal asyncResult As System.IAsyncResult) As Boolean
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0), Boolean)
		End Function

		''' <summary>
		''' Forwards every field unchanged and adds Nothing as userState.
		''' </summary>
		Public Overloads Sub Account_CreateAsync(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal Password As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String)
			Me.Account_CreateAsync(FirstName, LastName, Email, Password, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey, Nothing)
		End Sub

		Public Overloads Sub Account_CreateAsync(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal Password As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
			' The field belongs to this client instance, so separate Service objects each build
			' and keep their own callback.
			If (Me.Account_CreateOperationCompleted Is Nothing) Then
				Me.Account_CreateOperationCompleted = AddressOf Me.OnAccount_CreateOperationCompleted
			End If
			Me.InvokeAsync("Account_Create", New Object() {FirstName, LastName, Email, Password, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey}, Me.Account_CreateOperationCompleted, userState)
		End Sub

		Private Sub OnAccount_CreateOperationCompleted(ByVal arg As Object)
			' Account_CreateCompleted is raised only when at least one handler is attached.
			If (Not (Me.Account_CreateCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent Account_CreateCompleted(Me, New Account_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' Returns a String array instead of a Boolean. The key parameter is spelled
		''' AssemblySecuritykey with a lowercase k, and since parameter names become element names
		''' in wrapped literal style, that exact spelling is what goes on the wire.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_Get", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		Public Function Account_Get(ByVal Email As String, ByVal AssemblySecuritykey As String) As String()
			Dim results() As Object = Me.Invoke("Account_Get", New Object() {Email, AssemblySecuritykey})
			' CType here is a reference cast and does not copy the array. If the response carries
			' no array, the result is Nothing, not an empty array, so a caller reading
			' result.Length would get a NullReferenceException.
			Return CType(results(0), String())
		End Function

		Public Function BeginAccount_Get(ByVal Email As String, ByVal AssemblySecuritykey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("Account_Get", New Object() {Email, AssemblySecuritykey}, callback, asyncState)
		End Function

		''' <summary>
		''' Finishes a call started by BeginAccount_Get and applies the same cast to element 0, so
		''' it also yields Nothing when no array comes back.
		''' </summary>
		Public Function EndAccount_Get(ByVal asyncResult As System.IAsyncResult) As String()
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0), String())
		End Function

		Public Overloads Sub Account_GetAsync(ByVal Email As String, ByVal AssemblySecuritykey As String)
			Me.Account_GetAsync(Email, AssemblySecuritykey, Nothing)
		End Sub

		''' <summary>
		''' Account_GetCompleted handlers receive the string array through the event args rather
		''' than as a return value.
		''' </summary>
		Public Overloads Sub Account_GetAsync(ByVal Email As String, ByVal AssemblySecuritykey As String, ByVal userState As Object)
			If (Me.Account_GetOperationCompleted Is Nothing) Then
				Me.Account_GetOperationCompleted = AddressOf Me.OnAccount_GetOperationCompleted
			End If
			Me.InvokeAsync("Account_Get", New Object() {Email, AssemblySecuritykey}, Me.Account_GetOperationCompleted, userState)
		End Sub

		Private Sub OnAccount_GetOperationCompleted(ByVal arg As Object)
			' Account_GetCompleted is raised only when a handler is attached; otherwise the
			' fetched array is discarded.
			If (Not (Me.Account_GetCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent Account_GetCompleted(Me, New Account_GetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' This is the only account call in this file whose request has no AssemblySecurityKey
		''' element. It sends just Username and Password.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_Authenticate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		Public Function Account_Authenticate(ByVal Username As String, ByVal Password As String) As Boolean
			Dim results() As Object = Me.Invoke("Account_Authenticate", New Object() {Username, Password})
			' A Nothing result converts to False, which reads the same as rejected credentials.
			Return CType(results(0), Boolean)
		End Function

		''' <summary>
		''' The array order, Username then Password, must match Account_Authenticate because
		''' serialization follows that method's signature.
		''' </summary>
		Public Function BeginAccount_Authenticate(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("Account_Authenticate", New Object() {Username, Password}, callback, asyncState)
		End Function

		Public Function EndAccount_Authenticate(ByVal asyncResult As System.IAsyncResult) As Boolean
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0), Boolean)
		End Function

		Public Overloads Sub Account_AuthenticateAsync(ByVal Username As String, ByVal Password As String)
			Me.Account_AuthenticateAsync(Username, Password, Nothing)
		End Sub

		''' <summary>
		''' Like the other Async overloads, this sets up its callback lazily. Overlapping
		''' authentication requests need different userState values to be told apart.
		''' </summary>
		Public Overloads Sub Account_AuthenticateAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
			If (Me.Account_AuthenticateOperationCompleted Is Nothing) Then
				Me.Account_AuthenticateOperationCompleted = AddressOf Me.OnAccount_AuthenticateOperationCompleted
			End If
			Me.InvokeAsync("Account_Authenticate", New Object() {Username, Password}, Me.Account_AuthenticateOperationCompleted, userState)
		End Sub

		Private Sub OnAccount_AuthenticateOperationCompleted(ByVal arg As Object)
			' Without an attached Account_AuthenticateCompleted handler, the outcome of the login
			' check is discarded.
			If (Not (Me.Account_AuthenticateCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent Account_AuthenticateCompleted(Me, New Account_AuthenticateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' Email comes first, followed by the profile fields. There is no Password parameter, and
		''' the order differs from Account_Create, which begins with FirstName.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_Edit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		Public Function Account_Edit(ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String) As Boolean
			' Email sits at index 0 here but at index 2 in Account_Create. An argument array
			' cannot be reused between the two methods without reordering it.
			Dim results() As Object = Me.Invoke("Account_Edit", New Object() {Email, FirstName, LastName, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey})
			' Returns the service's Boolean, or False if element 0 is Nothing.
			Return CType(results(0), Boolean)
		End Function

		Public Function BeginAccount_Edit(ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Uses the same twelve-value order as Account_Edit, with Email first.
			Return Me.BeginInvoke("Account_Edit", New Object() {Email, FirstName, LastName, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey}, callback, asyncState)
		End Function

		Public Function EndAccount_Edit(ByVal asyncResult As System.IAsyncResult) As Boolean
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0), Boolean)
		End Function

		Public Overloads Sub Account_EditAsync(ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String)
			Me.Account_EditAsync(Email, FirstName, LastName, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey, Nothing)
		End Sub

		Public Overloads Sub Account_EditAsync(ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
			' On the first call the callback field is empty, so it is filled before InvokeAsync
			' reads it. Every later call finds it set and skips the assignment.
			If (Me.Account_EditOperationCompleted Is Nothing) Then
				Me.Account_EditOperationCompleted = AddressOf Me.OnAccount_EditOperationCompleted
			End If
			Me.InvokeAsync("Account_Edit", New Object() {Email, FirstName, LastName, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey}, Me.Account_EditOperationCompleted, userState)
		End Sub

		Private Sub OnAccount_EditOperationCompleted(ByVal arg As Object)
			' Account_EditCompleted is raised only when a handler is attached.
			If (Not (Me.Account_EditCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent Account_EditCompleted(Me, New Account_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' ID is the only non-string parameter. Price, PurchaseDate and CreditCardExpiration travel
		''' as strings, so any number or date formatting must be done by the caller before the call.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_EditPurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		Public Function Account_EditPurchase(ByVal ID As Integer, ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal PurchaseDate As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal AssemblySecurityKey As String) As Boolean
			' The Integer ID is boxed into the Object array at index 0. The other fourteen values
			' follow in parameter order, ending with AssemblySecurityKey at index 14, fifteen
			' entries in all.
			Dim results() As Object = Me.Invoke("Account_EditPurchase", New Object() {ID, Email, LicensePackage, Product, Price, PurchaseDate, CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, AssemblySecurityKey})
			' True or False comes from the service; a Nothing result becomes False.
			Return CType(results(0), Boolean)
		End Function

		Public Function BeginAccount_EditPurchase(ByVal ID As Integer, ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal PurchaseDate As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Uses the same fifteen-entry array as the blocking call. Changing its order here
			' without changing the signature would send fields under the wrong element names.
			Return Me.BeginInvoke("Account_EditPurchase", New Object() {ID, Email, LicensePackage, Product, Price, PurchaseDate, CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, AssemblySecurityKey}, callback, asyncState)
		End Function

		Public Function EndAccount_EditPurchase(ByVal asyncResult As System.IAsyncResult) As Boolean
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0), Boolean)
		End Function

		Public Overloads Sub Account_EditPurchaseAsync(ByVal ID As Integer, ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal PurchaseDate As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal AssemblySecurityKey As String)
			Me.Account_EditPurchaseAsync(ID, Email, LicensePackage, Product, Price, PurchaseDate, CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, AssemblySecurityKey, Nothing)
		End Sub

		''' <summary>
		''' The userState passed here is handed back unchanged in Account_EditPurchaseCompleted. A
		''' caller can use it, for example, to pair a result with the purchase ID it edited.
		''' </summary>
		Public Overloads Sub Account_EditPurchaseAsync(ByVal ID As Integer, ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As String, ByVal PurchaseDate As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal PromotionalCode As String, ByVal EducationalInstitution As String, ByVal Status As String, ByVal PurchaseMethod As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
			If (Me.Account_EditPurchaseOperationCompleted Is Nothing) Then
				Me.Account_EditPurchaseOperationCompleted = AddressOf Me.OnAccount_EditPurchaseOperationCompleted
			End If
			Me.InvokeAsync("Account_EditPurchase", New Object() {ID, Email, LicensePackage, Product, Price, PurchaseDate, CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, PromotionalCode, EducationalInstitution, Status, PurchaseMethod, AssemblySecurityKey}, Me.Account_EditPurchaseOperationCompleted, userState)
		End Sub

		Private Sub OnAccount_EditPurchaseOperationCompleted(ByVal arg As Object)
			' If no handler is attached to Account_EditPurchaseCompleted, the result of the edit
			' is dropped.
			If (Not (Me.Account_EditPurchaseCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent Account_EditPurchaseCompleted(Me, New Account_EditPurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' Sends only Email and AssemblySecurityKey, so Email is all that identifies the account to
		''' delete.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_DeleteAccount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		Public Function Account_DeleteAccount(ByVal Email As String, ByVal AssemblySecurityKey As String) As Boolean
			Dim results() As Object = Me.Invoke("Account_DeleteAccount", New Object() {Email, AssemblySecurityKey})
			' The service's Boolean is returned as-is, and False results when element 0 is
			' Nothing.
			Return CType(results(0), Boolean)
		End Function

		Public Function BeginAccount_DeleteAccount(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("Account_DeleteAccount", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
		End Function

		Public Function EndAccount_DeleteAccount(ByVal asyncResult As System.IAsyncResult) As Boolean
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0), Boolean)
		End Function

		Public Overloads Sub Account_DeleteAccountAsync(ByVal Email As String, ByVal AssemblySecurityKey As String)
			Me.Account_DeleteAccountAsync(Email, AssemblySecurityKey, Nothing)
		End Sub

		''' <summary>
		''' The callback is wired up lazily here as well. A delete started through this overload
		''' reports only through Account_DeleteAccountCompleted.
		''' </summary>
		Public Overloads Sub Account_DeleteAccountAsync(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
			If (Me.Account_DeleteAccountOperationCompleted Is Nothing) Then
				Me.Account_DeleteAccountOperationCompleted = AddressOf Me.OnAccount_DeleteAccountOperationCompleted
			End If
			Me.InvokeAsync("Account_DeleteAccount", New Object() {Email, AssemblySecurityKey}, Me.Account_DeleteAccountOperationCompleted, userState)
		End Sub

		Private Sub OnAccount_DeleteAccountOperationCompleted(ByVal arg As Object)
			' The event is raised only when at least one handler is attached.
			If (Not (Me.Account_DeleteAccountCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent Account_DeleteAccountCompleted(Me, New Account_DeleteAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' Sends Email, Password and AssemblySecurityKey in that order. Account_Authenticate takes
		''' Username and Password without the key.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_ValidateCredentials", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		Public Function Account_ValidateCredentials(ByVal Email As String, ByVal Password As String, ByVal AssemblySecurityKey As String) As Boolean
			Dim results() As Object = Me.Invoke("Account_ValidateCredentials", New Object() {Email, Password, AssemblySecurityKey})
			' False is returned both for a negative answer and for a Nothing result.
			Return CType(results(0), Boolean)
		End Function

		Public Function BeginAccount_ValidateCredentials(ByVal Email As String, ByVal Password As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Starts the same three-value request as Account_ValidateCredentials without blocking
			' the caller.
			Return Me.BeginInvoke("Account_ValidateCredentials", New Object() {Email, Password, AssemblySecurityKey}, callback, asyncState)
		End Function

		Public Function EndAccount_ValidateCredentials(ByVal asyncResult As System.IAsyncResult) As Boolean
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0), Boolean)
		End Function

		Public Overloads Sub Account_ValidateCredentialsAsync(ByVal Email As String, ByVal Password As String, ByVal AssemblySecurityKey As String)
			Me.Account_ValidateCredentialsAsync(Email, Password, AssemblySecurityKey, Nothing)
		End Sub

		''' <summary>
		''' The pending call is tracked under userState until it completes, so overlapping
		''' validations must each use a distinct value.
		''' </summary>
		Public Overloads Sub Account_ValidateCredentialsAsync(ByVal Email As String, ByVal Password As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
			If (Me.Account_ValidateCredentialsOperationCompleted Is Nothing) Then
				Me.Account_ValidateCredentialsOperationCompleted = AddressOf Me.OnAccount_ValidateCredentialsOperationCompleted
			End If
			Me.InvokeAsync("Account_ValidateCredentials", New Object() {Email, Password, AssemblySecurityKey}, Me.Account_ValidateCredentialsOperationCompleted, userState)
		End Sub

		Private Sub OnAccount_ValidateCredentialsOperationCompleted(ByVal arg As Object)
			' No handler means no event args are built and the validation result is lost.
			If (Not (Me.Account_ValidateCredentialsCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent Account_ValidateCredentialsCompleted(Me, New Account_ValidateCredentialsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' Takes only Email and AssemblySecurityKey. The Boolean the service returns is passed
		''' straight back to the caller.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_EmailPassword", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		Public Function Account_EmailPassword(ByVal Email As String, ByVal AssemblySecurityKey As String) As Boolean
			Dim results() As Object = Me.Invoke("Account_EmailPassword", New Object() {Email, AssemblySecurityKey})
			' A Nothing result converts to False, the same value as a reported failure.
			Return CType(results(0), Boolean)
		End Function

		Public Function BeginAccount_EmailPassword(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("Account_EmailPassword", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
		End Function

		Public Function EndAccount_EmailPassword(ByVal asyncResult As System.IAsyncResult) As Boolean
			Dim results() As Object = Me.EndInvoke(asyncResult)
			Return CType(results(0), Boolean)
		End Function

		Public Overloads Sub Account_EmailPasswordAsync(ByVal Email As String, ByVal AssemblySecurityKey As String)
			Me.Account_EmailPasswordAsync(Email, AssemblySecurityKey, Nothing)
		End Sub

		''' <summary>
		''' The callback is created once per client instance and then reused for every later
		''' Account_EmailPasswordAsync call.
		''' </summary>
		Public Overloads Sub Account_EmailPasswordAsync(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal userState As Object)
			If (Me.Account_EmailPasswordOperationCompleted Is Nothing) Then
				Me.Account_EmailPasswordOperationCompleted = AddressOf Me.OnAccount_EmailPasswordOperationCompleted
			End If
			Me.InvokeAsync("Account_EmailPassword", New Object() {Email, AssemblySecurityKey}, Me.Account_EmailPasswordOperationCompleted, userState)
		End Sub

		Private Sub OnAccount_EmailPasswordOperationCompleted(ByVal arg As Object)
			' Account_EmailPasswordCompleted is raised only when a handler is attached.
			If (Not (Me.Account_EmailPasswordCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent Account_EmailPasswordCompleted(Me, New Account_EmailPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		''' <summary>
		''' Declared to return Object, so the response value is not converted to a fixed type.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Account_ChangePurchaseStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
		Public Function Account_ChangePurchaseStatus(ByVal ID As Integer, ByVal AssemblySecurityKey As String) As Object
			Dim results() As Object = Me.Invoke("Account_ChangePurchaseStatus", New Object() {ID, AssemblySecurityKey})
			' Returns element 0 unconverted. Its runtime type depends on how the response
			' deserializes, and it may be Nothing, so callers must test and cast it themselves.
			Return results(0)
		End Function

		Public Function BeginAccount_ChangePurchaseStatus(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			' Passes ID, boxed as an Integer, at index 0 and the key at index 1, the same order as
			' the blocking call.
			Return Me.BeginInvoke("Account_ChangePurchaseStatus", New Object() {ID, AssemblySecurityKey}, callback, asyncState)
		End Function

		Public Function EndAccount_ChangePurchaseStatus(ByVal asyncResult As System.IAsyncResult) As Object
			Dim results() As Object = Me.EndInvoke(asyncResult)
			' Passes element 0 through unconverted, just like the blocking call. EndInvoke
			' rethrows any failure from the request before this line runs.
			Return results(0)
		End Function

	End Class

End Namespace
