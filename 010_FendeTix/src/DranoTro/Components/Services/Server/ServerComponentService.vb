' Acts as a SOAP-over-HTTP client for a remote server component by inheriting
' SoapHttpClientProtocol, which supplies request building, XML serialization and transport. The
' class keeps a private SendOrPostCallback slot for each of many remote operations and declares
' public completion events through which results can be delivered asynchronously. The constructor
' points the client at a default endpoint and decides whether default credentials apply. The
' shadowed Url and UseDefaultCredentials properties then cooperate through a private flag:
' credentials the constructor switched on automatically are dropped when the endpoint moves away,
' while a value the caller set by hand is kept.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DranoTro.Components.Services.Server
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServerComponentBinding", [Namespace]:="http://schemas.microsoft.com/clr/nsassem/FendeTix.DranoTro.Server/DranoTro%20S"& _ 
        "erver%2C%20Version%3D3.5.9908.1%2C%20Culture%3Dneutral%2C%20PublicKeyToken%3Dnull"& _ 
        "")>  _
    Partial Public Class ServerComponentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these fields holds a SendOrPostCallback, the delegate type that
        ''' SynchronizationContext.Send and Post invoke, for one remote operation. They start as
        ''' Nothing, and because they are private, only code inside this class can assign or use
        ''' them.
        ''' </summary>
        Private ReportQuery_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReportQuery_RetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsConnectedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private System_GetInitialCollectionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Asset_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Asset_RetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Asset_RetrieveByMappedIPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Asset_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Folders_RetrieveSpecialFolderItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Folder_DashboardRecentItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Folders_SearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Folders_GetFolderTreeViewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Folders_ExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Folders_RetrieveFolderSecurityPropertiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Folders_PropertiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Objects_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Objects_CopyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Objects_MoveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Objects_RetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Objects_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Objects_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Objects_RetrieveCollectionArrayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Objects_RetrieveCollectionArray1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Objects_RetrieveCallLogCollectionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Objects_RetrieveSubNoteCollectionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Objects_ExistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Objects_RetrieveObject_CaseInSensitiveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WorkOrder_SubmitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_RegisterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RefreshSettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Bulletin_GetAllSpecificOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WorkOrder_StatisticsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WorkOrder_RetrieveWebClientOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WorkOrder_ApproveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WorkOrder_PropertiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WorkOrder_GetLastWriteInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WorkOrder_GetFieldValueOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WorkOrder_MoveUpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WorkOrder_MoveDownOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Attachment_UploadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Attachment_RetrieveDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_AuthenticateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_IsAuthenticatedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_GetUserByUsernameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_GetUserByLoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_GetUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_GetUserByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_Edit1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_AddOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_GetUserSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_GetUserByEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_GetUsers_SimpleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_GetUserIDByNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_GetUserDepartmentLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_ChangeRestrictionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_ChangePasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_GetHourlyRateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private User_SendOutPasswordRecoveryNotificationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Server_GetServerPropertiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Server_CreateClientOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Server_DisconnectClientOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Server_EditClientOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Server_GetClientsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Server_GetClientInformationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Server_GetCentralServerHostOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Server_GetWebClientPortOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Server_CheckVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Server_PluginIsEnabledOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Company_CreateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Company_EditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Company_RetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Company_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Server_RetrieveEmailReceiverAccountEmailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Server_SendMailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Collection_AddOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Collection_RemoveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Collection_GetAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Collection_RemoveAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Field_AddOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Field_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Field_RetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Field_RetrieveFieldsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Field_RemoveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Policy_RetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Policy_RetrieveAllPoliciesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Policy_RemoveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Policy_AddOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Policy_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the caller has set UseDefaultCredentials by hand. It is False only while
        ''' credentials were switched on automatically by the constructor for a URL that
        ''' IsLocalFileSystemWebService accepted. Only the constructor sets it to False; every use
        ''' of the public UseDefaultCredentials setter sets it to True.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Runs once per instance: it chooses the starting endpoint and then sets the credential
        ''' flag according to what IsLocalFileSystemWebService reports for that endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowed Url property rather than MyBase.Url, so the setter's
            ' credential check runs here too, while the flag still has its default value of False.
            Me.Url = "http://localhost:1988/DranoTro.soap"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed setter, which sets the flag to True,
                ' so the next line must come after it to put the flag back to False and mark the
                ' credentials as automatic. If the two lines were swapped, the flag would stay
                ' True and a later change to a remote Url would never turn the credentials off.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For an endpoint that is not local, credentials keep the base default and the
                ' flag is set to True. From then on, the condition in the Url setter can never be
                ' met, so assigning Url never changes UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Because this property uses Shadows, it hides the base property only for references typed
        ''' as this class. A call made through a SoapHttpClientProtocol reference reaches the base
        ''' Url directly and skips the credential bookkeeping below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold. For example, if the instance was built with a local
                ' URL, the flag is False and credentials are True. Assigning a remote address then
                ' finds the old URL local, the flag False and the new URL not local, so
                ' credentials are switched off. If the caller had first set UseDefaultCredentials
                ' = True, the flag would be True and credentials would stay on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase.UseDefaultCredentials directly instead of going through Me, so
                    ' the shadowed setter is skipped and the flag stays False. After this, the
                    ' stored URL is no longer local, so the first test fails on any later
                    ' assignment until a local URL is stored again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the test above, because that test has to inspect
                ' the previous URL held in MyBase.Url before it is replaced.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this property is shadowed, so only references typed as this class go through
        ''' the setter below. Setting the value through a base-class reference does not change the
        ''' flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any explicit assignment counts as the caller's choice, even one that repeats the
                ' current value. After it, the Url setter leaves credentials alone whatever
                ' endpoint is chosen.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each completion event has its own ...EventHandler delegate type, which fixes the
        ''' signature a subscriber's handler must match. Visual Basic lets only code inside this
        ''' class raise these events with RaiseEvent; outside code can only add and remove handlers.
        ''' </summary>
        Public Event ReportQuery_CreateCompleted As ReportQuery_CreateCompletedEventHandler
        
        Public Event ReportQuery_RetrieveCompleted As ReportQuery_RetrieveCompletedEventHandler
        
        Public Event IsConnectedCompleted As IsConnectedCompletedEventHandler
        
        Public Event System_GetInitialCollectionCompleted As System_GetInitialCollectionCompletedEventHandler
        
        Public Event Asset_CreateCompleted As Asset_CreateCompletedEventHandler
        
        Public Event Asset_RetrieveCompleted As Asset_RetrieveCompletedEventHandler
        
        Public Event Asset_RetrieveByMappedIPCompleted As Asset_RetrieveByMappedIPCompletedEventHandler
        
        Public Event Asset_EditCompleted As Asset_EditCompletedEventHandler
        
        Public Event Asset_DeleteCompleted As Asset_DeleteCompletedEventHandler
        
        Public Event Asset_AuditCompleted As Asset_AuditCompletedEventHandler
        
        Public Event Article_CreateCompleted As Article_CreateCompletedEventHandler
        
        Public Event Article_ExistsCompleted As Article_ExistsCompletedEventHandler
        
        Public Event Article_RetrieveCompleted As Article_RetrieveCompletedEventHandler
        
        Public Event Article_Retrieve1Completed As Article_Retrieve1CompletedEventHandler
        
        Public Event Article_EditCompleted As Article_EditCompletedEventHandler
        
        Public Event Article_DeleteCompleted As Article_DeleteCompletedEventHandler
        
        Public Event Folders_RetrieveTreeViewMobileCompleted As Folders_RetrieveTreeViewMobileCompletedEventHandler
        
        Public Event Folders_GetFolderContentsListCompleted As Folders_GetFolderContentsListCompletedEventHandler
        
        Public Event Folders_RetrieveSpecialFolderItemsCompleted As Folders_RetrieveSpecialFolderItemsCompletedEventHandler
        
        Public Event Folder_DashboardRecentItemsCompleted As Folder_DashboardRecentItemsCompletedEventHandler
        
        Public Event Folders_SearchCompleted As Folders_SearchCompletedEventHandler
        
        Public Event Folders_GetFolderTreeViewCompleted As Folders_GetFolderTreeViewCompletedEventHandler
        
        Public Event Folders_ExistsCompleted As Folders_ExistsCompletedEventHandler
        
        ''' <summary>
        ''' As with the other events, nothing is called when this one is raised if no handler is
        ''' attached, so subscribers must attach before the matching operation completes or they
        ''' will not see its result.
        ''' </summary>
        Public Event Folders_RetrieveFolderSecurityPropertiesCompleted As Folders_RetrieveFolderSecurityPropertiesCompletedEventHandler
        
    End Class
    
End Namespace
