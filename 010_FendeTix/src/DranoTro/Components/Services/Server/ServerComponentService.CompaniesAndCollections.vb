Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DranoTro.Components.Services.Server

    ' The operations between Server_PluginIsEnabled and Field_Add, written like the others.
    Partial Public Class ServerComponentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Private Sub OnServer_PluginIsEnabledOperationCompleted(ByVal arg As Object)
            If (Not (Me.Server_PluginIsEnabledCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Server_PluginIsEnabledCompleted(Me, New Server_PluginIsEnabledCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Server_RetrieveEmailReceiverAccountEmails", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")>  _
        Public Function Server_RetrieveEmailReceiverAccountEmails() As <System.Xml.Serialization.SoapElementAttribute("return")> String()
            Dim results() As Object = Me.Invoke("Server_RetrieveEmailReceiverAccountEmails", New Object(-1) {})
            Return CType(results(0),String())
        End Function

        '''<remarks/>
        Public Function BeginServer_RetrieveEmailReceiverAccountEmails(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Server_RetrieveEmailReceiverAccountEmails", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndServer_RetrieveEmailReceiverAccountEmails(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function

        '''<remarks/>
        Public Overloads Sub Server_RetrieveEmailReceiverAccountEmailsAsync()
            Me.Server_RetrieveEmailReceiverAccountEmailsAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Server_RetrieveEmailReceiverAccountEmailsAsync(ByVal userState As Object)
            If (Me.Server_RetrieveEmailReceiverAccountEmailsOperationCompleted Is Nothing) Then
                Me.Server_RetrieveEmailReceiverAccountEmailsOperationCompleted = AddressOf Me.OnServer_RetrieveEmailReceiverAccountEmailsOperationCompleted
            End If
            Me.InvokeAsync("Server_RetrieveEmailReceiverAccountEmails", New Object(-1) {}, Me.Server_RetrieveEmailReceiverAccountEmailsOperationCompleted, userState)
        End Sub

        Private Sub OnServer_RetrieveEmailReceiverAccountEmailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.Server_RetrieveEmailReceiverAccountEmailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Server_RetrieveEmailReceiverAccountEmailsCompleted(Me, New Server_RetrieveEmailReceiverAccountEmailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Server_SendMail", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")>  _
        Public Function Server_SendMail(ByVal Subject As String, ByVal Body As String, ByVal [To] As String(), ByVal AccountName As String, ByVal Attachments As Object()) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            Dim results() As Object = Me.Invoke("Server_SendMail", New Object() {Subject, Body, [To], AccountName, Attachments})
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Function BeginServer_SendMail(ByVal Subject As String, ByVal Body As String, ByVal [To] As String(), ByVal AccountName As String, ByVal Attachments As Object(), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Server_SendMail", New Object() {Subject, Body, [To], AccountName, Attachments}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndServer_SendMail(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub Server_SendMailAsync(ByVal Subject As String, ByVal Body As String, ByVal [To] As String(), ByVal AccountName As String, ByVal Attachments As Object())
            Me.Server_SendMailAsync(Subject, Body, [To], AccountName, Attachments, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Server_SendMailAsync(ByVal Subject As String, ByVal Body As String, ByVal [To] As String(), ByVal AccountName As String, ByVal Attachments As Object(), ByVal userState As Object)
            If (Me.Server_SendMailOperationCompleted Is Nothing) Then
                Me.Server_SendMailOperationCompleted = AddressOf Me.OnServer_SendMailOperationCompleted
            End If
            Me.InvokeAsync("Server_SendMail", New Object() {Subject, Body, [To], AccountName, Attachments}, Me.Server_SendMailOperationCompleted, userState)
        End Sub

        Private Sub OnServer_SendMailOperationCompleted(ByVal arg As Object)
            If (Not (Me.Server_SendMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Server_SendMailCompleted(Me, New Server_SendMailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Company_Create", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")>  _
        Public Function Company_Create(ByVal Username As String, ByVal Password As String, ByVal CompanyXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            Dim results() As Object = Me.Invoke("Company_Create", New Object() {Username, Password, CompanyXML})
            Return CType(results(0),Object())
        End Function

        '''<remarks/>
        Public Function BeginCompany_Create(ByVal Username As String, ByVal Password As String, ByVal CompanyXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Company_Create", New Object() {Username, Password, CompanyXML}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndCompany_Create(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function

        '''<remarks/>
        Public Overloads Sub Company_CreateAsync(ByVal Username As String, ByVal Password As String, ByVal CompanyXML As String)
            Me.Company_CreateAsync(Username, Password, CompanyXML, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Company_CreateAsync(ByVal Username As String, ByVal Password As String, ByVal CompanyXML As String, ByVal userState As Object)
            If (Me.Company_CreateOperationCompleted Is Nothing) Then
                Me.Company_CreateOperationCompleted = AddressOf Me.OnCompany_CreateOperationCompleted
            End If
            Me.InvokeAsync("Company_Create", New Object() {Username, Password, CompanyXML}, Me.Company_CreateOperationCompleted, userState)
        End Sub

        Private Sub OnCompany_CreateOperationCompleted(ByVal arg As Object)
            If (Not (Me.Company_CreateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Company_CreateCompleted(Me, New Company_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Company_Edit", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")>  _
        Public Function Company_Edit(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer, ByVal CompanyXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            Dim results() As Object = Me.Invoke("Company_Edit", New Object() {Username, Password, CompanyID, CompanyXML})
            Return CType(results(0),Object())
        End Function

        '''<remarks/>
        Public Function BeginCompany_Edit(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer, ByVal CompanyXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Company_Edit", New Object() {Username, Password, CompanyID, CompanyXML}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndCompany_Edit(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function

        '''<remarks/>
        Public Overloads Sub Company_EditAsync(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer, ByVal CompanyXML As String)
            Me.Company_EditAsync(Username, Password, CompanyID, CompanyXML, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Company_EditAsync(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer, ByVal CompanyXML As String, ByVal userState As Object)
            If (Me.Company_EditOperationCompleted Is Nothing) Then
                Me.Company_EditOperationCompleted = AddressOf Me.OnCompany_EditOperationCompleted
            End If
            Me.InvokeAsync("Company_Edit", New Object() {Username, Password, CompanyID, CompanyXML}, Me.Company_EditOperationCompleted, userState)
        End Sub

        Private Sub OnCompany_EditOperationCompleted(ByVal arg As Object)
            If (Not (Me.Company_EditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Company_EditCompleted(Me, New Company_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Company_Retrieve", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")>  _
        Public Function Company_Retrieve(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            Dim results() As Object = Me.Invoke("Company_Retrieve", New Object() {Username, Password, CompanyID})
            Return CType(results(0),Object())
        End Function

        '''<remarks/>
        Public Function BeginCompany_Retrieve(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Company_Retrieve", New Object() {Username, Password, CompanyID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndCompany_Retrieve(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function

        '''<remarks/>
        Public Overloads Sub Company_RetrieveAsync(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer)
            Me.Company_RetrieveAsync(Username, Password, CompanyID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Company_RetrieveAsync(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer, ByVal userState As Object)
            If (Me.Company_RetrieveOperationCompleted Is Nothing) Then
                Me.Company_RetrieveOperationCompleted = AddressOf Me.OnCompany_RetrieveOperationCompleted
            End If
            Me.InvokeAsync("Company_Retrieve", New Object() {Username, Password, CompanyID}, Me.Company_RetrieveOperationCompleted, userState)
        End Sub

        Private Sub OnCompany_RetrieveOperationCompleted(ByVal arg As Object)
            If (Not (Me.Company_RetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Company_RetrieveCompleted(Me, New Company_RetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Company_Delete", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")>  _
        Public Function Company_Delete(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            Dim results() As Object = Me.Invoke("Company_Delete", New Object() {Username, Password, CompanyID})
            Return CType(results(0),Object())
        End Function

        '''<remarks/>
        Public Function BeginCompany_Delete(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Company_Delete", New Object() {Username, Password, CompanyID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndCompany_Delete(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function

        '''<remarks/>
        Public Overloads Sub Company_DeleteAsync(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer)
            Me.Company_DeleteAsync(Username, Password, CompanyID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Company_DeleteAsync(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer, ByVal userState As Object)
            If (Me.Company_DeleteOperationCompleted Is Nothing) Then
                Me.Company_DeleteOperationCompleted = AddressOf Me.OnCompany_DeleteOperationCompleted
            End If
            Me.InvokeAsync("Company_Delete", New Object() {Username, Password, CompanyID}, Me.Company_DeleteOperationCompleted, userState)
        End Sub

        Private Sub OnCompany_DeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.Company_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Company_DeleteCompleted(Me, New Company_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Collection_Add", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")>  _
        Public Function Collection_Add(ByVal ObjectType As Integer, ByVal ItemName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            Dim results() As Object = Me.Invoke("Collection_Add", New Object() {ObjectType, ItemName})
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Function BeginCollection_Add(ByVal ObjectType As Integer, ByVal ItemName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Collection_Add", New Object() {ObjectType, ItemName}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndCollection_Add(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub Collection_AddAsync(ByVal ObjectType As Integer, ByVal ItemName As String)
            Me.Collection_AddAsync(ObjectType, ItemName, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Collection_AddAsync(ByVal ObjectType As Integer, ByVal ItemName As String, ByVal userState As Object)
            If (Me.Collection_AddOperationCompleted Is Nothing) Then
                Me.Collection_AddOperationCompleted = AddressOf Me.OnCollection_AddOperationCompleted
            End If
            Me.InvokeAsync("Collection_Add", New Object() {ObjectType, ItemName}, Me.Collection_AddOperationCompleted, userState)
        End Sub

        Private Sub OnCollection_AddOperationCompleted(ByVal arg As Object)
            If (Not (Me.Collection_AddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Collection_AddCompleted(Me, New Collection_AddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Collection_Remove", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")>  _
        Public Function Collection_Remove(ByVal ObjectType As Integer, ByVal ItemName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            Dim results() As Object = Me.Invoke("Collection_Remove", New Object() {ObjectType, ItemName})
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Function BeginCollection_Remove(ByVal ObjectType As Integer, ByVal ItemName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Collection_Remove", New Object() {ObjectType, ItemName}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndCollection_Remove(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub Collection_RemoveAsync(ByVal ObjectType As Integer, ByVal ItemName As String)
            Me.Collection_RemoveAsync(ObjectType, ItemName, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Collection_RemoveAsync(ByVal ObjectType As Integer, ByVal ItemName As String, ByVal userState As Object)
            If (Me.Collection_RemoveOperationCompleted Is Nothing) Then
                Me.Collection_RemoveOperationCompleted = AddressOf Me.OnCollection_RemoveOperationCompleted
            End If
            Me.InvokeAsync("Collection_Remove", New Object() {ObjectType, ItemName}, Me.Collection_RemoveOperationCompleted, userState)
        End Sub

        Private Sub OnCollection_RemoveOperationCompleted(ByVal arg As Object)
            If (Not (Me.Collection_RemoveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Collection_RemoveCompleted(Me, New Collection_RemoveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Collection_GetAll", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")>  _
        Public Function Collection_GetAll(ByVal ObjectType As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            Dim results() As Object = Me.Invoke("Collection_GetAll", New Object() {ObjectType})
            Return CType(results(0),Object())
        End Function

        '''<remarks/>
        Public Function BeginCollection_GetAll(ByVal ObjectType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Collection_GetAll", New Object() {ObjectType}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndCollection_GetAll(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function

        '''<remarks/>
        Public Overloads Sub Collection_GetAllAsync(ByVal ObjectType As Integer)
            Me.Collection_GetAllAsync(ObjectType, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Collection_GetAllAsync(ByVal ObjectType As Integer, ByVal userState As Object)
            If (Me.Collection_GetAllOperationCompleted Is Nothing) Then
                Me.Collection_GetAllOperationCompleted = AddressOf Me.OnCollection_GetAllOperationCompleted
            End If
            Me.InvokeAsync("Collection_GetAll", New Object() {ObjectType}, Me.Collection_GetAllOperationCompleted, userState)
        End Sub

        Private Sub OnCollection_GetAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.Collection_GetAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Collection_GetAllCompleted(Me, New Collection_GetAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Collection_RemoveAll", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")>  _
        Public Function Collection_RemoveAll(ByVal ObjectType As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            Dim results() As Object = Me.Invoke("Collection_RemoveAll", New Object() {ObjectType})
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Function BeginCollection_RemoveAll(ByVal ObjectType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Collection_RemoveAll", New Object() {ObjectType}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndCollection_RemoveAll(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Overloads Sub Collection_RemoveAllAsync(ByVal ObjectType As Integer)
            Me.Collection_RemoveAllAsync(ObjectType, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Collection_RemoveAllAsync(ByVal ObjectType As Integer, ByVal userState As Object)
            If (Me.Collection_RemoveAllOperationCompleted Is Nothing) Then
                Me.Collection_RemoveAllOperationCompleted = AddressOf Me.OnCollection_RemoveAllOperationCompleted
            End If
            Me.InvokeAsync("Collection_RemoveAll", New Object() {ObjectType}, Me.Collection_RemoveAllOperationCompleted, userState)
        End Sub

        Private Sub OnCollection_RemoveAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.Collection_RemoveAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Collection_RemoveAllCompleted(Me, New Collection_RemoveAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server#Field_Add", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/DranoTro Server")>  _
        Public Function Field_Add(ByVal FieldDefinitionXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            Dim results() As Object = Me.Invoke("Field_Add", New Object() {FieldDefinitionXML})
            Return CType(results(0),Boolean)
        End Function

        '''<remarks/>
        Public Function BeginField_Add(ByVal FieldDefinitionXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Field_Add", New Object() {FieldDefinitionXML}, callback, asyncState)
        End Function

    End Class

End Namespace
