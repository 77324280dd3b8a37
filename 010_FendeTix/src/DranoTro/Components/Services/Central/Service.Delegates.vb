' Completion delegates of the Central proxy's asynchronous calls, and the service's response codes.

Namespace DranoTro.Components.Services.Central

    Public Delegate Sub Account_AuthenticateCompletedEventHandler(ByVal sender As Object, ByVal e As Account_AuthenticateCompletedEventArgs)
    Public Delegate Sub Account_ChangePurchaseStatusCompletedEventHandler(ByVal sender As Object, ByVal e As Account_ChangePurchaseStatusCompletedEventArgs)
    Public Delegate Sub Account_CreateCompletedEventHandler(ByVal sender As Object, ByVal e As Account_CreateCompletedEventArgs)
    Public Delegate Sub Account_CreatePurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As Account_CreatePurchaseCompletedEventArgs)
    Public Delegate Sub Account_DeleteAccountCompletedEventHandler(ByVal sender As Object, ByVal e As Account_DeleteAccountCompletedEventArgs)
    Public Delegate Sub Account_EditCompletedEventHandler(ByVal sender As Object, ByVal e As Account_EditCompletedEventArgs)
    Public Delegate Sub Account_EditPurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As Account_EditPurchaseCompletedEventArgs)
    Public Delegate Sub Account_EmailPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As Account_EmailPasswordCompletedEventArgs)
    Public Delegate Sub Account_ExistsCompletedEventHandler(ByVal sender As Object, ByVal e As Account_ExistsCompletedEventArgs)
    Public Delegate Sub Account_GetCompletedEventHandler(ByVal sender As Object, ByVal e As Account_GetCompletedEventArgs)
    Public Delegate Sub Account_GetAccountsCompletedEventHandler(ByVal sender As Object, ByVal e As Account_GetAccountsCompletedEventArgs)
    Public Delegate Sub Account_GetLastPurchaseCompletedEventHandler(ByVal sender As Object, ByVal e As Account_GetLastPurchaseCompletedEventArgs)
    Public Delegate Sub Account_GetLastPurchaseIDCompletedEventHandler(ByVal sender As Object, ByVal e As Account_GetLastPurchaseIDCompletedEventArgs)
    Public Delegate Sub Account_GetPurchaseDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As Account_GetPurchaseDetailsCompletedEventArgs)
    Public Delegate Sub Account_GetPurchaseHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As Account_GetPurchaseHistoryCompletedEventArgs)
    Public Delegate Sub Account_ValidateCredentialsCompletedEventHandler(ByVal sender As Object, ByVal e As Account_ValidateCredentialsCompletedEventArgs)
    Public Delegate Sub Account_ValidateLicenseCompletedEventHandler(ByVal sender As Object, ByVal e As Account_ValidateLicenseCompletedEventArgs)
    Public Delegate Sub Account_ValidateLicense_3_5CompletedEventHandler(ByVal sender As Object, ByVal e As Account_ValidateLicense_3_5CompletedEventArgs)
    Public Delegate Sub Announcements_CreateCompletedEventHandler(ByVal sender As Object, ByVal e As Announcements_CreateCompletedEventArgs)
    Public Delegate Sub Announcements_EditCompletedEventHandler(ByVal sender As Object, ByVal e As Announcements_EditCompletedEventArgs)
    Public Delegate Sub Announcements_GetItemsCompletedEventHandler(ByVal sender As Object, ByVal e As Announcements_GetItemsCompletedEventArgs)
    Public Delegate Sub IsConnectedCompletedEventHandler(ByVal sender As Object, ByVal e As IsConnectedCompletedEventArgs)
    Public Delegate Sub KnowledgeBase_CreateCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_CreateCompletedEventArgs)
    Public Delegate Sub KnowledgeBase_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_DeleteCompletedEventArgs)
    Public Delegate Sub KnowledgeBase_EditCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_EditCompletedEventArgs)
    Public Delegate Sub KnowledgeBase_GetCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_GetCompletedEventArgs)
    Public Delegate Sub KnowledgeBase_GetItemsCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_GetItemsCompletedEventArgs)
    Public Delegate Sub KnowledgeBase_GetLastThreeItemsCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_GetLastThreeItemsCompletedEventArgs)
    Public Delegate Sub KnowledgeBase_GetRandomTestimonialCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_GetRandomTestimonialCompletedEventArgs)
    Public Delegate Sub KnowledgeBase_SearchCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_SearchCompletedEventArgs)
    Public Delegate Sub KnowledgeBase_SearchDBCompletedEventHandler(ByVal sender As Object, ByVal e As KnowledgeBase_SearchDBCompletedEventArgs)
    Public Delegate Sub Memo_CreateCompletedEventHandler(ByVal sender As Object, ByVal e As Memo_CreateCompletedEventArgs)
    Public Delegate Sub Memo_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As Memo_DeleteCompletedEventArgs)
    Public Delegate Sub Memo_EditCompletedEventHandler(ByVal sender As Object, ByVal e As Memo_EditCompletedEventArgs)
    Public Delegate Sub Memo_GetCompletedEventHandler(ByVal sender As Object, ByVal e As Memo_GetCompletedEventArgs)
    Public Delegate Sub Memo_GetDontOpenCloseCompletedEventHandler(ByVal sender As Object, ByVal e As Memo_GetDontOpenCloseCompletedEventArgs)
    Public Delegate Sub Memo_GetMemosCompletedEventHandler(ByVal sender As Object, ByVal e As Memo_GetMemosCompletedEventArgs)
    Public Delegate Sub Pricing_CreateQuoteCompletedEventHandler(ByVal sender As Object, ByVal e As Pricing_CreateQuoteCompletedEventArgs)
    Public Delegate Sub Pricing_GetLicensePriceCompletedEventHandler(ByVal sender As Object, ByVal e As Pricing_GetLicensePriceCompletedEventArgs)
    Public Delegate Sub Pricing_GetPackagesCompletedEventHandler(ByVal sender As Object, ByVal e As Pricing_GetPackagesCompletedEventArgs)
    Public Delegate Sub Products_CreateCompletedEventHandler(ByVal sender As Object, ByVal e As Products_CreateCompletedEventArgs)
    Public Delegate Sub Products_EditCompletedEventHandler(ByVal sender As Object, ByVal e As Products_EditCompletedEventArgs)
    Public Delegate Sub Products_RetrieveAllCompletedEventHandler(ByVal sender As Object, ByVal e As Products_RetrieveAllCompletedEventArgs)
    Public Delegate Sub Products_SubmitRequestOrDefectCompletedEventHandler(ByVal sender As Object, ByVal e As Products_SubmitRequestOrDefectCompletedEventArgs)
    Public Delegate Sub Products_getUpdateInfoCompletedEventHandler(ByVal sender As Object, ByVal e As Products_getUpdateInfoCompletedEventArgs)
    Public Delegate Sub Products_getVersionCompletedEventHandler(ByVal sender As Object, ByVal e As Products_getVersionCompletedEventArgs)
    Public Delegate Sub PromotionalCode_CreateCompletedEventHandler(ByVal sender As Object, ByVal e As PromotionalCode_CreateCompletedEventArgs)
    Public Delegate Sub PromotionalCode_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As PromotionalCode_DeleteCompletedEventArgs)
    Public Delegate Sub PromotionalCode_EditCompletedEventHandler(ByVal sender As Object, ByVal e As PromotionalCode_EditCompletedEventArgs)
    Public Delegate Sub PromotionalCode_GetAllCompletedEventHandler(ByVal sender As Object, ByVal e As PromotionalCode_GetAllCompletedEventArgs)
    Public Delegate Sub PromotionalCode_GetPercentOffCompletedEventHandler(ByVal sender As Object, ByVal e As PromotionalCode_GetPercentOffCompletedEventArgs)

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Enum TheServiceResponse
        [True]
        Server_AccountNameAlreadyUsed
        Server_AccountNotFound
        Server_InvalidCredentials
        Server_InvalidAccountName
        Server_ProductNotFound
        Server_ActivationInadequateLicenses
        Server_DeActivationError
        Server_LicenseAlreadyActivated
        Unknown
    End Enum

End Namespace
