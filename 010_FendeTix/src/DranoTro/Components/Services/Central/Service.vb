' Client-side proxy for a SOAP web service reached over HTTP. The class derives from
' SoapHttpClientProtocol, so callers set its address and credentials and the base class carries
' the calls. The constructor takes the endpoint from application settings and decides whether
' Windows default credentials apply, recording whether that choice was automatic or made by the
' caller. The shadowing Url and UseDefaultCredentials properties share that record. As a result,
' moving from a local file-system address to a remote one drops credentials the constructor turned
' on, but never credentials a caller set. Callback fields and Completed events are declared under
' matching Area_Action names, grouped by area such as memos, accounts, promotional codes,
' products, pricing and knowledge base.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DranoTro.Components.Services.Central
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Object()))>  _
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One SendOrPostCallback per operation, named after the service method it belongs to. The
        ''' events declared below reuse the same Area_Action prefixes, which is how a callback and
        ''' its event are paired by name.
        ''' </summary>
        Private Memo_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Memo_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Memo_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Memo_GetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Memo_GetDontOpenCloseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Memo_GetMemosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_GetAccountsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_CreatePurchaseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_ExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_GetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_AuthenticateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_EditPurchaseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_DeleteAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_ValidateCredentialsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_EmailPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_ChangePurchaseStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_GetPurchaseHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_GetPurchaseDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_GetLastPurchaseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_GetLastPurchaseIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Account_ValidateLicenseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ValidateLicense_3_5 is a distinct operation from ValidateLicense, so it gets its own
        ''' callback and its own event rather than sharing one.
        ''' </summary>
        Private Account_ValidateLicense_3_5OperationCompleted As System.Threading.SendOrPostCallback
        
        Private PromotionalCode_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PromotionalCode_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PromotionalCode_GetPercentOffOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PromotionalCode_GetAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PromotionalCode_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Products_SubmitRequestOrDefectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Products_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Products_RetrieveAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Products_getVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Products_getUpdateInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Products_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Pricing_GetLicensePriceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Pricing_CreateQuoteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Pricing_GetPackagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_GetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_GetLastThreeItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_GetItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_SearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_GetRandomTestimonialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_SearchDBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Announcements_GetItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Announcements_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Announcements_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' IsConnected carries no area prefix, unlike every other callback field here.
        ''' </summary>
        Private IsConnectedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False means the current UseDefaultCredentials value was set by the constructor rather
        ''' than by a caller. Only while it is False may the Url setter switch default credentials
        ''' off. A Boolean field starts False, so it reads False during the Url assignment in the
        ''' constructor.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so MyBase.Url and MyBase.UseDefaultCredentials hold
            ' the base class's initial values when the Url setter checks them during the
            ' assignment below.
            MyBase.New
            ' Assigned through the shadowing property, so the credential check runs on this first
            ' value too.
            ' The address comes from the application setting CentralServiceUrl (appSettings in the
            ' program's .config file), else the Central stand-in on this machine.
            Me.Url = If(System.Configuration.ConfigurationManager.AppSettings("CentralServiceUrl"), "http://127.0.0.1:1990/Service.asmx")
            ' For a local file-system address, default credentials are switched on through the
            ' shadowing property. That property marks the value as explicit, so the next line
            ' resets the flag to record the choice as automatic.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other address the flag is set as if a caller had chosen. This leaves
                ' UseDefaultCredentials at the base value and stops the Url setter from ever
                ' clearing it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides, so the check in this setter runs only when the proxy is used
        ''' through a reference typed as Service. An assignment through a SoapHttpClientProtocol or
        ''' WebClientProtocol reference goes straight to the base property.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old address is local, credentials were
                ' turned on automatically, and the new address is not local. Example: constructed
                ' with a local address (credentials on, flag False), then Url is set to a remote
                ' address, so default credentials are turned off. If the caller had assigned
                ' UseDefaultCredentials in between, the flag is True and credentials stay as set.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base Url is written only after the check, because the check compares the old
                ' address still held in MyBase.Url with the incoming value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment through Service records itself as
        ''' explicit. The getter simply exposes the base value.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any write, True or False, counts as explicit and disables the automatic clearing
                ' in the Url setter from then on. Only the constructor ever sets the flag back to
                ' False.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Completion events, one per Area_Action name. Each is typed with a delegate named after
        ''' it plus EventHandler, so a handler's signature is fixed by that delegate rather than
        ''' shared across operations.
        ''' </summary>
        Public Event Memo_DeleteCompleted As Memo_DeleteCompletedEventHandler
        
        Public Event Memo_EditCompleted As Memo_EditCompletedEventHandler
        
        Public Event Memo_CreateCompleted As Memo_CreateCompletedEventHandler
        
        Public Event Memo_GetCompleted As Memo_GetCompletedEventHandler
        
        Public Event Memo_GetDontOpenCloseCompleted As Memo_GetDontOpenCloseCompletedEventHandler
        
        Public Event Memo_GetMemosCompleted As Memo_GetMemosCompletedEventHandler
        
        Public Event Account_GetAccountsCompleted As Account_GetAccountsCompletedEventHandler
        
        Public Event Account_CreatePurchaseCompleted As Account_CreatePurchaseCompletedEventHandler
        
        Public Event Account_ExistsCompleted As Account_ExistsCompletedEventHandler
        
        Public Event Account_CreateCompleted As Account_CreateCompletedEventHandler
        
        Public Event Account_GetCompleted As Account_GetCompletedEventHandler
        
        Public Event Account_AuthenticateCompleted As Account_AuthenticateCompletedEventHandler
        
        Public Event Account_EditCompleted As Account_EditCompletedEventHandler
        
        Public Event Account_EditPurchaseCompleted As Account_EditPurchaseCompletedEventHandler
        
        Public Event Account_DeleteAccountCompleted As Account_DeleteAccountCompletedEventHandler
        
        Public Event Account_ValidateCredentialsCompleted As Account_ValidateCredentialsCompletedEventHandler
        
        Public Event Account_EmailPasswordCompleted As Account_EmailPasswordCompletedEventHandler
        
        Public Event Account_ChangePurchaseStatusCompleted As Account_ChangePurchaseStatusCompletedEventHandler
        
        Public Event Account_GetPurchaseHistoryCompleted As Account_GetPurchaseHistoryCompletedEventHandler
        
        Public Event Account_GetPurchaseDetailsCompleted As Account_GetPurchaseDetailsCompletedEventHandler
        
        Public Event Account_GetLastPurchaseCompleted As Account_GetLastPurchaseCompletedEventHandler
        
        Public Event Account_GetLastPurchaseIDCompleted As Account_GetLastPurchaseIDCompletedEventHandler
        
        ''' <summary>
        ''' License validation has two events, matching the two callbacks above. A handler attached
        ''' to one does not receive completions raised through the other.
        ''' </summary>
        Public Event Account_ValidateLicenseCompleted As Account_ValidateLicenseCompletedEventHandler
        
        Public Event Account_ValidateLicense_3_5Completed As Account_ValidateLicense_3_5CompletedEventHandler
        
        Public Event PromotionalCode_CreateCompleted As PromotionalCode_CreateCompletedEventHandler
        
        Public Event PromotionalCode_DeleteCompleted As PromotionalCode_DeleteCompletedEventHandler
        
        Public Event PromotionalCode_GetPercentOffCompleted As PromotionalCode_GetPercentOffCompletedEventHandler
        
        Public Event PromotionalCode_GetAllCompleted As PromotionalCode_GetAllCompletedEventHandler
        
        Public Event PromotionalCode_EditCompleted As PromotionalCode_EditCompletedEventHandler
        
        Public Event Products_SubmitRequestOrDefectCompleted As Products_SubmitRequestOrDefectCompletedEventHandler
        
        Public Event Products_CreateCompleted As Products_CreateCompletedEventHandler
        
        Public Event Products_RetrieveAllCompleted As Products_RetrieveAllCompletedEventHandler
        
        Public Event Products_getVersionCompleted As Products_getVersionCompletedEventHandler
        
        Public Event Products_getUpdateInfoCompleted As Products_getUpdateInfoCompletedEventHandler
        
        Public Event Products_EditCompleted As Products_EditCompletedEventHandler
        
        Public Event Pricing_GetLicensePriceCompleted As Pricing_GetLicensePriceCompletedEventHandler
        
        Public Event Pricing_CreateQuoteCompleted As Pricing_CreateQuoteCompletedEventHandler
        
        Public Event Pricing_GetPackagesCompleted As Pricing_GetPackagesCompletedEventHandler
        
        ''' <summary>
        ''' The knowledge-base events here cover Create, Get and Edit, while the callback fields
        ''' above list more KnowledgeBase operations than that.
        ''' </summary>
        Public Event KnowledgeBase_CreateCompleted As KnowledgeBase_CreateCompletedEventHandler
        
        Public Event KnowledgeBase_GetCompleted As KnowledgeBase_GetCompletedEventHandler
        
        Public Event KnowledgeBase_EditCompleted As KnowledgeBase_EditCompletedEventHandler
        
    End Class
    
End Namespace
