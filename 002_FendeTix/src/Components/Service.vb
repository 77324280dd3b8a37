' Client-side proxy for a SOAP web service bound as ServiceSoap. The class derives from
' SoapHttpClientProtocol, which turns calls into SOAP messages sent over HTTP to the address held
' in Url. It holds one SendOrPostCallback field per remote operation and declares public
' completion events named after those operations, grouped by prefix into memos, accounts and
' purchases, promotional codes, products, pricing, knowledge base, announcements and a
' connectivity check. The constructor and the shadowed Url and UseDefaultCredentials properties
' share the useDefaultCredentialsSetExplicitly flag, which decides whether changing the address
' may switch default credentials back off.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Components
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Object()))>  _
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Memo operations start the list of callback slots. SendOrPostCallback is the delegate
        ''' type that a SynchronizationContext posts to, so each slot can carry a completion notice
        ''' back to the context of the caller.
        ''' </summary>
        Private Memo_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Memo_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Memo_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Memo_GetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Memo_GetDontOpenCloseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Memo_GetMemosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Account and purchase operations, from account listing through purchase history to
        ''' license validation, each get their own slot, so that callbacks for different operations
        ''' never share one delegate.
        ''' </summary>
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
        ''' Promotional code slots cover create, delete, edit, listing all codes and looking up a
        ''' percentage off.
        ''' </summary>
        Private PromotionalCode_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PromotionalCode_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PromotionalCode_GetPercentOffOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PromotionalCode_GetAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PromotionalCode_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Product slots include defect or request submission and the lower-case getVersion and
        ''' getUpdateInfo operations, whose names are kept exactly as they stand.
        ''' </summary>
        Private Products_SubmitRequestOrDefectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Products_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Products_RetrieveAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Products_getVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Products_getUpdateInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Products_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pricing slots cover license price lookup, quote creation and package listing.
        ''' </summary>
        Private Pricing_GetLicensePriceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Pricing_CreateQuoteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Pricing_GetPackagesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Knowledge base slots include search and SearchDB as two separate operations, as well as
        ''' a random testimonial lookup.
        ''' </summary>
        Private KnowledgeBase_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_GetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_GetLastThreeItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_GetItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_SearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_GetRandomTestimonialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private KnowledgeBase_SearchDBOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Announcement slots cover fetching items, creating and editing.
        ''' </summary>
        Private Announcements_GetItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Announcements_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Announcements_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Slot for IsConnected, the single operation here without a category prefix.
        ''' </summary>
        Private IsConnectedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen by the caller. While it stays False,
        ''' the Url setter may turn default credentials off again when the address moves.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Because Me.Url goes through the shadowed setter below, the credential check there
        ''' already runs during construction.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "http://www.fendetix.example/service.asmx"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed setter, which sets the flag to True.
                ' The next line must therefore come after it and reset the flag to False, so that
                ' the credentials count as automatic rather than chosen by the caller.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any address that IsLocalFileSystemWebService rejects, the flag is set to
                ' True at once. Later Url changes therefore never touch UseDefaultCredentials for
                ' such an instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows rather than Overrides, so this logic runs only when the object is used
        ''' through a Service reference. Code that holds it as a SoapHttpClientProtocol reaches the
        ''' base Url directly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. The old address passes
                ' IsLocalFileSystemWebService, the credentials were set automatically, and the new
                ' address fails the check. For example, after construction with an address that
                ' passes, assigning one that fails turns default credentials off, while assigning
                ' another passing address leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is written directly, not the shadowed property, so the flag stays
                    ' False. A later move back to a passing address is therefore still treated as
                    ' automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base address is replaced only after the check, because the check has to read
                ' the old value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows. Setting it through a base-class reference skips the flag, and the Url
        ''' setter would then still treat the credentials as automatic.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any explicit assignment, True or False, permanently stops the Url setter from
                ' changing credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Completion events start here. Each one is typed by its own handler delegate, named after
        ''' its operation, so subscribers attach per operation with AddHandler or WithEvents.
        ''' </summary>
        Public Event Memo_DeleteCompleted As Memo_DeleteCompletedEventHandler
        
        Public Event Memo_EditCompleted As Memo_EditCompletedEventHandler
        
        Public Event Memo_CreateCompleted As Memo_CreateCompletedEventHandler
        
        Public Event Memo_GetCompleted As Memo_GetCompletedEventHandler
        
        Public Event Memo_GetDontOpenCloseCompleted As Memo_GetDontOpenCloseCompletedEventHandler
        
        Public Event Memo_GetMemosCompleted As Memo_GetMemosCompletedEventHandler
        
        ''' <summary>
        ''' Account events follow in the same order as the account callback fields above.
        ''' </summary>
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
        
        Public Event Account_ValidateLicenseCompleted As Account_ValidateLicenseCompletedEventHandler
        
        ''' <summary>
        ''' Promotional code events, one per promotional code callback field.
        ''' </summary>
        Public Event PromotionalCode_CreateCompleted As PromotionalCode_CreateCompletedEventHandler
        
        Public Event PromotionalCode_DeleteCompleted As PromotionalCode_DeleteCompletedEventHandler
        
        Public Event PromotionalCode_GetPercentOffCompleted As PromotionalCode_GetPercentOffCompletedEventHandler
        
        Public Event PromotionalCode_GetAllCompleted As PromotionalCode_GetAllCompletedEventHandler
        
        Public Event PromotionalCode_EditCompleted As PromotionalCode_EditCompletedEventHandler
        
        ''' <summary>
        ''' Product events keep the same lower-case getVersion and getUpdateInfo spelling as their
        ''' fields, so handler code must match those names exactly.
        ''' </summary>
        Public Event Products_SubmitRequestOrDefectCompleted As Products_SubmitRequestOrDefectCompletedEventHandler
        
        Public Event Products_CreateCompleted As Products_CreateCompletedEventHandler
        
        Public Event Products_RetrieveAllCompleted As Products_RetrieveAllCompletedEventHandler
        
        Public Event Products_getVersionCompleted As Products_getVersionCompletedEventHandler
        
        Public Event Products_getUpdateInfoCompleted As Products_getUpdateInfoCompletedEventHandler
        
        Public Event Products_EditCompleted As Products_EditCompletedEventHandler
        
        ''' <summary>
        ''' Pricing events for license price, quote and package operations.
        ''' </summary>
        Public Event Pricing_GetLicensePriceCompleted As Pricing_GetLicensePriceCompletedEventHandler
        
        Public Event Pricing_CreateQuoteCompleted As Pricing_CreateQuoteCompletedEventHandler
        
        Public Event Pricing_GetPackagesCompleted As Pricing_GetPackagesCompletedEventHandler
        
        ''' <summary>
        ''' Knowledge base events, in the same order as the knowledge base callback fields.
        ''' </summary>
        Public Event KnowledgeBase_CreateCompleted As KnowledgeBase_CreateCompletedEventHandler
        
        Public Event KnowledgeBase_GetCompleted As KnowledgeBase_GetCompletedEventHandler
        
        Public Event KnowledgeBase_EditCompleted As KnowledgeBase_EditCompletedEventHandler
        
        ''' <summary>
        ''' KnowledgeBase_GetLastThreeItemsCompleted is the last event declared, so the knowledge
        ''' base search, testimonial, delete and SearchDB operations, the announcement operations
        ''' and IsConnected have callback fields but no completion event.
        ''' </summary>
        Public Event KnowledgeBase_GetLastThreeItemsCompleted As KnowledgeBase_GetLastThreeItemsCompletedEventHandler
        
    End Class
    
End Namespace
