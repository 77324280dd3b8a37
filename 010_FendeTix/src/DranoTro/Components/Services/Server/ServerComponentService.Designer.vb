Option Strict Off
Option Explicit On

Imports System

Namespace DranoTro.Components.Services.Server
    
    Partial Public Class ServerComponentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private Asset_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Asset_AuditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Article_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Article_ExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Article_RetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Article_Retrieve1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Article_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Article_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Folders_RetrieveTreeViewMobileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Folders_GetFolderContentsListOperationCompleted As System.Threading.SendOrPostCallback
        
        Public Function BeginAsset_Delete(ByVal Username As String, ByVal Password As String, ByVal AssetID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Asset_Delete", New Object() {Username, Password, AssetID}, callback, asyncState)
        End Function
        
        Public Function EndAsset_Delete(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub Asset_DeleteAsync(ByVal Username As String, ByVal Password As String, ByVal AssetID As Integer)
            Me.Asset_DeleteAsync(Username, Password, AssetID, Nothing)
        End Sub
        
        Public Overloads Sub Asset_DeleteAsync(ByVal Username As String, ByVal Password As String, ByVal AssetID As Integer, ByVal userState As Object)
            If (Me.Asset_DeleteOperationCompleted Is Nothing) Then
                Me.Asset_DeleteOperationCompleted = AddressOf Me.OnAsset_DeleteOperationCompleted
            End If
            Me.InvokeAsync("Asset_Delete", New Object() {Username, Password, AssetID}, Me.Asset_DeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnAsset_DeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.Asset_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Asset_DeleteCompleted(Me, New Asset_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server#Asset_Audit", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/"& _ 
            "DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server")>  _
        Public Function Asset_Audit(ByVal HostIpAddress As String, ByVal Username As String, ByVal Password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            Dim results() As Object = Me.Invoke("Asset_Audit", New Object() {HostIpAddress, Username, Password})
            Return CType(results(0),Object())
        End Function
        
        Public Function BeginAsset_Audit(ByVal HostIpAddress As String, ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Asset_Audit", New Object() {HostIpAddress, Username, Password}, callback, asyncState)
        End Function
        
        Public Function EndAsset_Audit(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub Asset_AuditAsync(ByVal HostIpAddress As String, ByVal Username As String, ByVal Password As String)
            Me.Asset_AuditAsync(HostIpAddress, Username, Password, Nothing)
        End Sub
        
        Public Overloads Sub Asset_AuditAsync(ByVal HostIpAddress As String, ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            If (Me.Asset_AuditOperationCompleted Is Nothing) Then
                Me.Asset_AuditOperationCompleted = AddressOf Me.OnAsset_AuditOperationCompleted
            End If
            Me.InvokeAsync("Asset_Audit", New Object() {HostIpAddress, Username, Password}, Me.Asset_AuditOperationCompleted, userState)
        End Sub
        
        Private Sub OnAsset_AuditOperationCompleted(ByVal arg As Object)
            If (Not (Me.Asset_AuditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Asset_AuditCompleted(Me, New Asset_AuditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server#Article_Create", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/"& _ 
            "DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server")>  _
        Public Function Article_Create(ByVal Username As String, ByVal Password As String, ByVal ArticleXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            Dim results() As Object = Me.Invoke("Article_Create", New Object() {Username, Password, ArticleXML})
            Return CType(results(0),Object())
        End Function
        
        Public Function BeginArticle_Create(ByVal Username As String, ByVal Password As String, ByVal ArticleXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Article_Create", New Object() {Username, Password, ArticleXML}, callback, asyncState)
        End Function
        
        Public Function EndArticle_Create(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub Article_CreateAsync(ByVal Username As String, ByVal Password As String, ByVal ArticleXML As String)
            Me.Article_CreateAsync(Username, Password, ArticleXML, Nothing)
        End Sub
        
        Public Overloads Sub Article_CreateAsync(ByVal Username As String, ByVal Password As String, ByVal ArticleXML As String, ByVal userState As Object)
            If (Me.Article_CreateOperationCompleted Is Nothing) Then
                Me.Article_CreateOperationCompleted = AddressOf Me.OnArticle_CreateOperationCompleted
            End If
            Me.InvokeAsync("Article_Create", New Object() {Username, Password, ArticleXML}, Me.Article_CreateOperationCompleted, userState)
        End Sub
        
        Private Sub OnArticle_CreateOperationCompleted(ByVal arg As Object)
            If (Not (Me.Article_CreateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Article_CreateCompleted(Me, New Article_CreateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server#Article_Exists", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/"& _ 
            "DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server")>  _
        Public Function Article_Exists(ByVal ID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            Dim results() As Object = Me.Invoke("Article_Exists", New Object() {ID})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginArticle_Exists(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Article_Exists", New Object() {ID}, callback, asyncState)
        End Function
        
        Public Function EndArticle_Exists(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub Article_ExistsAsync(ByVal ID As Integer)
            Me.Article_ExistsAsync(ID, Nothing)
        End Sub
        
        Public Overloads Sub Article_ExistsAsync(ByVal ID As Integer, ByVal userState As Object)
            If (Me.Article_ExistsOperationCompleted Is Nothing) Then
                Me.Article_ExistsOperationCompleted = AddressOf Me.OnArticle_ExistsOperationCompleted
            End If
            Me.InvokeAsync("Article_Exists", New Object() {ID}, Me.Article_ExistsOperationCompleted, userState)
        End Sub
        
        Private Sub OnArticle_ExistsOperationCompleted(ByVal arg As Object)
            If (Not (Me.Article_ExistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Article_ExistsCompleted(Me, New Article_ExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server#Article_Retrieve", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/"& _ 
            "DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server")>  _
        Public Function Article_Retrieve(ByVal Username As String, ByVal Password As String, ByVal ID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            Dim results() As Object = Me.Invoke("Article_Retrieve", New Object() {Username, Password, ID})
            Return CType(results(0),Object())
        End Function
        
        Public Function BeginArticle_Retrieve(ByVal Username As String, ByVal Password As String, ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Article_Retrieve", New Object() {Username, Password, ID}, callback, asyncState)
        End Function
        
        Public Function EndArticle_Retrieve(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub Article_RetrieveAsync(ByVal Username As String, ByVal Password As String, ByVal ID As Integer)
            Me.Article_RetrieveAsync(Username, Password, ID, Nothing)
        End Sub
        
        Public Overloads Sub Article_RetrieveAsync(ByVal Username As String, ByVal Password As String, ByVal ID As Integer, ByVal userState As Object)
            If (Me.Article_RetrieveOperationCompleted Is Nothing) Then
                Me.Article_RetrieveOperationCompleted = AddressOf Me.OnArticle_RetrieveOperationCompleted
            End If
            Me.InvokeAsync("Article_Retrieve", New Object() {Username, Password, ID}, Me.Article_RetrieveOperationCompleted, userState)
        End Sub
        
        Private Sub OnArticle_RetrieveOperationCompleted(ByVal arg As Object)
            If (Not (Me.Article_RetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Article_RetrieveCompleted(Me, New Article_RetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.WebMethodAttribute(MessageName:="Article_Retrieve1"),  _
         System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server#Article_Retrieve", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/"& _ 
            "DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server")>  _
        Public Function Article_Retrieve(ByVal ID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            Dim results() As Object = Me.Invoke("Article_Retrieve1", New Object() {ID})
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginArticle_Retrieve1(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Article_Retrieve1", New Object() {ID}, callback, asyncState)
        End Function
        
        Public Function EndArticle_Retrieve1(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub Article_Retrieve1Async(ByVal ID As Integer)
            Me.Article_Retrieve1Async(ID, Nothing)
        End Sub
        
        Public Overloads Sub Article_Retrieve1Async(ByVal ID As Integer, ByVal userState As Object)
            If (Me.Article_Retrieve1OperationCompleted Is Nothing) Then
                Me.Article_Retrieve1OperationCompleted = AddressOf Me.OnArticle_Retrieve1OperationCompleted
            End If
            Me.InvokeAsync("Article_Retrieve1", New Object() {ID}, Me.Article_Retrieve1OperationCompleted, userState)
        End Sub
        
        Private Sub OnArticle_Retrieve1OperationCompleted(ByVal arg As Object)
            If (Not (Me.Article_Retrieve1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Article_Retrieve1Completed(Me, New Article_Retrieve1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server#Article_Edit", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/"& _ 
            "DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server")>  _
        Public Function Article_Edit(ByVal UserName As String, ByVal Password As String, ByVal ArticleXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            Dim results() As Object = Me.Invoke("Article_Edit", New Object() {UserName, Password, ArticleXML})
            Return CType(results(0),Object())
        End Function
        
        Public Function BeginArticle_Edit(ByVal UserName As String, ByVal Password As String, ByVal ArticleXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Article_Edit", New Object() {UserName, Password, ArticleXML}, callback, asyncState)
        End Function
        
        Public Function EndArticle_Edit(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub Article_EditAsync(ByVal UserName As String, ByVal Password As String, ByVal ArticleXML As String)
            Me.Article_EditAsync(UserName, Password, ArticleXML, Nothing)
        End Sub
        
        Public Overloads Sub Article_EditAsync(ByVal UserName As String, ByVal Password As String, ByVal ArticleXML As String, ByVal userState As Object)
            If (Me.Article_EditOperationCompleted Is Nothing) Then
                Me.Article_EditOperationCompleted = AddressOf Me.OnArticle_EditOperationCompleted
            End If
            Me.InvokeAsync("Article_Edit", New Object() {UserName, Password, ArticleXML}, Me.Article_EditOperationCompleted, userState)
        End Sub
        
        Private Sub OnArticle_EditOperationCompleted(ByVal arg As Object)
            If (Not (Me.Article_EditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Article_EditCompleted(Me, New Article_EditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server#Article_Delete", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/"& _ 
            "DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server")>  _
        Public Function Article_Delete(ByVal Username As String, ByVal Password As String, ByVal ID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            Dim results() As Object = Me.Invoke("Article_Delete", New Object() {Username, Password, ID})
            Return CType(results(0),Object())
        End Function
        
        Public Function BeginArticle_Delete(ByVal Username As String, ByVal Password As String, ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Article_Delete", New Object() {Username, Password, ID}, callback, asyncState)
        End Function
        
        Public Function EndArticle_Delete(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        Public Overloads Sub Article_DeleteAsync(ByVal Username As String, ByVal Password As String, ByVal ID As Integer)
            Me.Article_DeleteAsync(Username, Password, ID, Nothing)
        End Sub
        
        Public Overloads Sub Article_DeleteAsync(ByVal Username As String, ByVal Password As String, ByVal ID As Integer, ByVal userState As Object)
            If (Me.Article_DeleteOperationCompleted Is Nothing) Then
                Me.Article_DeleteOperationCompleted = AddressOf Me.OnArticle_DeleteOperationCompleted
            End If
            Me.InvokeAsync("Article_Delete", New Object() {Username, Password, ID}, Me.Article_DeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnArticle_DeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.Article_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Article_DeleteCompleted(Me, New Article_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server#Folders_RetrieveTreeViewMobile", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.Se"& _ 
            "rverComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.Se"& _ 
            "rverComponent/DranoTro Server")>  _
        Public Function Folders_RetrieveTreeViewMobile(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("Folders_RetrieveTreeViewMobile", New Object() {UserName, Password, SpecialFolders})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginFolders_RetrieveTreeViewMobile(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Folders_RetrieveTreeViewMobile", New Object() {UserName, Password, SpecialFolders}, callback, asyncState)
        End Function
        
        Public Function EndFolders_RetrieveTreeViewMobile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Folders_RetrieveTreeViewMobileAsync(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean)
            Me.Folders_RetrieveTreeViewMobileAsync(UserName, Password, SpecialFolders, Nothing)
        End Sub
        
        Public Overloads Sub Folders_RetrieveTreeViewMobileAsync(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean, ByVal userState As Object)
            If (Me.Folders_RetrieveTreeViewMobileOperationCompleted Is Nothing) Then
                Me.Folders_RetrieveTreeViewMobileOperationCompleted = AddressOf Me.OnFolders_RetrieveTreeViewMobileOperationCompleted
            End If
            Me.InvokeAsync("Folders_RetrieveTreeViewMobile", New Object() {UserName, Password, SpecialFolders}, Me.Folders_RetrieveTreeViewMobileOperationCompleted, userState)
        End Sub
        
        Private Sub OnFolders_RetrieveTreeViewMobileOperationCompleted(ByVal arg As Object)
            If (Not (Me.Folders_RetrieveTreeViewMobileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Folders_RetrieveTreeViewMobileCompleted(Me, New Folders_RetrieveTreeViewMobileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server#Folders_GetFolderContentsList", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.Se"& _ 
            "rverComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.Se"& _ 
            "rverComponent/DranoTro Server")>  _
        Public Function Folders_GetFolderContentsList(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal FieldNames() As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            Dim results() As Object = Me.Invoke("Folders_GetFolderContentsList", New Object() {UserName, Password, Path, FieldNames})
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginFolders_GetFolderContentsList(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal FieldNames() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Folders_GetFolderContentsList", New Object() {UserName, Password, Path, FieldNames}, callback, asyncState)
        End Function
        
        Public Function EndFolders_GetFolderContentsList(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub Folders_GetFolderContentsListAsync(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal FieldNames() As String)
            Me.Folders_GetFolderContentsListAsync(UserName, Password, Path, FieldNames, Nothing)
        End Sub
        
        Public Overloads Sub Folders_GetFolderContentsListAsync(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal FieldNames() As String, ByVal userState As Object)
            If (Me.Folders_GetFolderContentsListOperationCompleted Is Nothing) Then
                Me.Folders_GetFolderContentsListOperationCompleted = AddressOf Me.OnFolders_GetFolderContentsListOperationCompleted
            End If
            Me.InvokeAsync("Folders_GetFolderContentsList", New Object() {UserName, Password, Path, FieldNames}, Me.Folders_GetFolderContentsListOperationCompleted, userState)
        End Sub
        
        Private Sub OnFolders_GetFolderContentsListOperationCompleted(ByVal arg As Object)
            If (Not (Me.Folders_GetFolderContentsListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Folders_GetFolderContentsListCompleted(Me, New Folders_GetFolderContentsListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.ServerComponent/D"& _ 
            "ranoTro Server#Folders_RetrieveSpecialFolderItems", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.Se"& _ 
            "rverComponent/DranoTro Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server.Se"& _ 
            "rverComponent/DranoTro Server")>  _
        Public Function Folders_RetrieveSpecialFolderItems(ByVal UserName As String, ByVal Password As String, ByVal FolderType As TheFolderType, ByVal FieldNames() As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            Dim results() As Object = Me.Invoke("Folders_RetrieveSpecialFolderItems", New Object() {UserName, Password, FolderType, FieldNames})
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginFolders_RetrieveSpecialFolderItems(ByVal UserName As String, ByVal Password As String, ByVal FolderType As TheFolderType, ByVal FieldNames() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Folders_RetrieveSpecialFolderItems", New Object() {UserName, Password, FolderType, FieldNames}, callback, asyncState)
        End Function
        
        Public Function EndFolders_RetrieveSpecialFolderItems(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub Folders_RetrieveSpecialFolderItemsAsync(ByVal UserName As String, ByVal Password As String, ByVal FolderType As TheFolderType, ByVal FieldNames() As String)
            Me.Folders_RetrieveSpecialFolderItemsAsync(UserName, Password, FolderType, FieldNames, Nothing)
        End Sub
        
    End Class
    
End Namespace
