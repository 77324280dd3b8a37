' Serializable server settings, mostly on/off switches for the web client, plus status texts, a
' port and a plugin list. Field initializers supply the defaults, and fields without one start as
' False, Nothing or the enum's zero value. The XmlInclude attributes let XmlSerializer handle
' User, Field, FieldCollection and UserDefinedField objects held in untyped lists.
Namespace DranoTro.Components
<Serializable(), _
Xml.Serialization.XmlInclude(GetType(User)), _
Xml.Serialization.XmlInclude(GetType(Fields.Field)), _
Xml.Serialization.XmlInclude(GetType(Fields.FieldCollection)), _
Xml.Serialization.XmlInclude(GetType(UserDefinedField))> _
Public Class ServerProperties
    ''' <summary>
    ''' Field names become the XML element names, so renaming any field, including the lower-case
    ''' settings_ one below, stops stored values from being read back into it.
    ''' </summary>
    Public Settings_WebClientTCPipPort As Integer = 80
    Public Settings_WebClientAllowUsersToRegisterAccounts As Boolean = True
    Public Settings_WebClientAllowUsersModifyContactInformation As Boolean = True
    Public Settings_WebClientAllowUsersViewWorkOrderDetails As Boolean = True
    Public Settings_WebClientAllowUsersEditWorkOrders As Boolean = True
    Public settings_WebClientAllowTechsEditWorkOrders As Boolean = True
    Public Settings_WebClientAllowUsersTraverseFileSystem As Boolean = False
    Public Settings_WebClientHistoryScope As String = ""
    Public Settings_WebClientShowCompanyAsLookup As Boolean
    Public Settings_ForgottenPasswordNotificationEnabled As Boolean = False
    Public Settings_WebClientDefaultRegistrationPolicy As String
    Public Settings_WebClientDefaultRegistrationAccountType As TheUserType
    Public Settings_WebClientDomainPassthroughAuthentication As Boolean
    Public Settings_ClientEnableClientNotification As Boolean = True
    ''' <summary>
    ''' Default texts for the closure status and the starting status.
    ''' </summary>
    Public Settings_ClosureStatus As String = "Completed"
    Public Settings_DefaultStatus As String = "Pending"
    Public Settings_InstalledPlugins As ArrayList = New ArrayList
    Public Settings_WebClientShowHistoryLink As Boolean = True
    Public Settings_WebClientShowKnowledgeBaseLink As Boolean = True
    Public Settings_WebClientShowBulletinsLink As Boolean = True
    Public Settings_WebClientShowAccountSettingsLink As Boolean = True
    Public Settings_WebClientShowAboutLink As Boolean = True
End Class
End Namespace
