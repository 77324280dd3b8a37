' Declares the public completion events of a SOAP-over-HTTP client proxy, since the class derives
' from SoapHttpClientProtocol, covering the folder, object, work order, attachment, user, server
' and company operations named in each event. Each event has its own delegate type, which fixes
' the signature a handler must match and keeps one operation's notifications apart from every
' other's. The events keep no state beyond their handler lists, so handlers must be attached with
' AddHandler or a WithEvents field before the event is raised, because raising an event with no
' handlers does nothing and is not replayed. Option Strict On rejects implicit narrowing
' conversions and late binding, so handler mismatches surface at compile time.
Option Strict On
Option Explicit On


Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DranoTro.Components.Services.Server
    
    Partial Public Class ServerComponentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Visual Basic backs each event with a hidden delegate field named after it plus an Event
        ''' suffix, here Folders_PropertiesCompletedEvent, so no member of this class may reuse that
        ''' name.
        ''' </summary>
        Public Event Folders_PropertiesCompleted As Folders_PropertiesCompletedEventHandler
        
        ''' <summary>
        ''' Delete, copy and move each have a separate event, so a handler on one is not called when
        ''' another is raised, and a caller tracking all three needs three subscriptions.
        ''' </summary>
        Public Event Objects_DeleteCompleted As Objects_DeleteCompletedEventHandler
        
        Public Event Objects_CopyCompleted As Objects_CopyCompletedEventHandler
        
        Public Event Objects_MoveCompleted As Objects_MoveCompletedEventHandler
        
        Public Event Objects_RetrieveCompleted As Objects_RetrieveCompletedEventHandler
        
        Public Event Objects_SaveCompleted As Objects_SaveCompletedEventHandler
        
        Public Event Objects_CreateCompleted As Objects_CreateCompletedEventHandler
        
        Public Event Objects_RetrieveCollectionArrayCompleted As Objects_RetrieveCollectionArrayCompletedEventHandler
        
        ''' <summary>
        ''' This event is distinct from Objects_RetrieveCollectionArrayCompleted and uses its own
        ''' delegate type, so subscribing to one never delivers the other's notifications.
        ''' </summary>
        Public Event Objects_RetrieveCollectionArray1Completed As Objects_RetrieveCollectionArray1CompletedEventHandler
        
        Public Event Objects_RetrieveCallLogCollectionCompleted As Objects_RetrieveCallLogCollectionCompletedEventHandler
        
        Public Event Objects_RetrieveSubNoteCollectionCompleted As Objects_RetrieveSubNoteCollectionCompletedEventHandler
        
        Public Event Objects_ExistCompleted As Objects_ExistCompletedEventHandler
        
        Public Event Objects_RetrieveObject_CaseInSensitiveCompleted As Objects_RetrieveObject_CaseInSensitiveCompletedEventHandler
        
        Public Event WorkOrder_SubmitCompleted As WorkOrder_SubmitCompletedEventHandler
        
        Public Event User_RegisterCompleted As User_RegisterCompletedEventHandler
        
        Public Event RefreshSettingsCompleted As RefreshSettingsCompletedEventHandler
        
        Public Event Bulletin_GetAllSpecificCompleted As Bulletin_GetAllSpecificCompletedEventHandler
        
        Public Event WorkOrder_StatisticsCompleted As WorkOrder_StatisticsCompletedEventHandler
        
        Public Event WorkOrder_RetrieveWebClientCompleted As WorkOrder_RetrieveWebClientCompletedEventHandler
        
        Public Event WorkOrder_ApproveCompleted As WorkOrder_ApproveCompletedEventHandler
        
        Public Event WorkOrder_PropertiesCompleted As WorkOrder_PropertiesCompletedEventHandler
        
        Public Event WorkOrder_GetLastWriteInfoCompleted As WorkOrder_GetLastWriteInfoCompletedEventHandler
        
        Public Event WorkOrder_GetFieldValueCompleted As WorkOrder_GetFieldValueCompletedEventHandler
        
        Public Event WorkOrder_MoveUpCompleted As WorkOrder_MoveUpCompletedEventHandler
        
        Public Event WorkOrder_MoveDownCompleted As WorkOrder_MoveDownCompletedEventHandler
        
        Public Event Attachment_UploadCompleted As Attachment_UploadCompletedEventHandler
        
        Public Event Attachment_RetrieveDataCompleted As Attachment_RetrieveDataCompletedEventHandler
        
        ''' <summary>
        ''' Handlers run on the thread that raises the event, one after another in the order they
        ''' were added, and an exception thrown by one handler stops the handlers after it from
        ''' running.
        ''' </summary>
        Public Event User_AuthenticateCompleted As User_AuthenticateCompletedEventHandler
        
        Public Event User_IsAuthenticatedCompleted As User_IsAuthenticatedCompletedEventHandler
        
        Public Event User_GetUserByUsernameCompleted As User_GetUserByUsernameCompletedEventHandler
        
        Public Event User_GetUserByLoginCompleted As User_GetUserByLoginCompletedEventHandler
        
        ''' <summary>
        ''' Each user lookup variant raises its own event, so a handler attached here is not called
        ''' for the by-id, by-login, by-username or by-email lookups.
        ''' </summary>
        Public Event User_GetUserCompleted As User_GetUserCompletedEventHandler
        
        Public Event User_GetUserByIdCompleted As User_GetUserByIdCompletedEventHandler
        
        Public Event User_EditCompleted As User_EditCompletedEventHandler
        
        ''' <summary>
        ''' This event is separate from User_EditCompleted with its own delegate type, so code that
        ''' edits users through both paths must subscribe to both.
        ''' </summary>
        Public Event User_Edit1Completed As User_Edit1CompletedEventHandler
        
        Public Event User_AddCompleted As User_AddCompletedEventHandler
        
        Public Event User_GetUserSummaryCompleted As User_GetUserSummaryCompletedEventHandler
        
        Public Event User_GetUserByEmailCompleted As User_GetUserByEmailCompletedEventHandler
        
        Public Event User_GetUsers_SimpleCompleted As User_GetUsers_SimpleCompletedEventHandler
        
        Public Event User_GetUserIDByNameCompleted As User_GetUserIDByNameCompletedEventHandler
        
        Public Event User_GetUserDepartmentLocationCompleted As User_GetUserDepartmentLocationCompletedEventHandler
        
        Public Event User_ChangeRestrictionsCompleted As User_ChangeRestrictionsCompletedEventHandler
        
        Public Event User_ChangePasswordCompleted As User_ChangePasswordCompletedEventHandler
        
        Public Event User_GetHourlyRateCompleted As User_GetHourlyRateCompletedEventHandler
        
        Public Event User_SendOutPasswordRecoveryNotificationCompleted As User_SendOutPasswordRecoveryNotificationCompletedEventHandler
        
        Public Event Server_GetServerPropertiesCompleted As Server_GetServerPropertiesCompletedEventHandler
        
        Public Event Server_CreateClientCompleted As Server_CreateClientCompletedEventHandler
        
        Public Event Server_DisconnectClientCompleted As Server_DisconnectClientCompletedEventHandler
        
        Public Event Server_EditClientCompleted As Server_EditClientCompletedEventHandler
        
        Public Event Server_GetClientsCompleted As Server_GetClientsCompletedEventHandler
        
        Public Event Server_GetClientInformationCompleted As Server_GetClientInformationCompletedEventHandler
        
        Public Event Server_GetCentralServerHostCompleted As Server_GetCentralServerHostCompletedEventHandler
        
        Public Event Server_GetWebClientPortCompleted As Server_GetWebClientPortCompletedEventHandler
        
        ''' <summary>
        ''' A handler attached twice with AddHandler is called twice per raise, so attaching inside
        ''' code that runs repeatedly multiplies the calls.
        ''' </summary>
        Public Event Server_CheckVersionCompleted As Server_CheckVersionCompletedEventHandler
        
        Public Event Server_PluginIsEnabledCompleted As Server_PluginIsEnabledCompletedEventHandler
        
        Public Event Company_CreateCompleted As Company_CreateCompletedEventHandler
        
        Public Event Company_EditCompleted As Company_EditCompletedEventHandler
        
        Public Event Company_RetrieveCompleted As Company_RetrieveCompletedEventHandler
        
        Public Event Company_DeleteCompleted As Company_DeleteCompletedEventHandler
        
        Public Event Server_RetrieveEmailReceiverAccountEmailsCompleted As Server_RetrieveEmailReceiverAccountEmailsCompletedEventHandler
        
        ''' <summary>
        ''' RemoveHandler takes off one copy of a matching handler per call, and removing a handler
        ''' that was never added does nothing and raises no error.
        ''' </summary>
        Public Event Server_SendMailCompleted As Server_SendMailCompletedEventHandler
    End Class
    
End Namespace
