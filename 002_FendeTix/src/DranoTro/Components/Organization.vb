' Defines the serializable organization record: the counters, collections, organization details,
' settings and message templates for one organization, all as public fields with defaults set in
' their initializers. Constructing an instance runs every initializer, which creates empty
' ArrayLists, three fresh User profiles, and a backup folder path. Getting that path can create a
' directory on disk. The XmlInclude list on the class tells XmlSerializer which element types may
' appear inside the untyped ArrayList fields. The constructor then re-checks the backup path after
' the initializers have run.
Imports System.Collections
Imports System.IO
Imports System.Web

Namespace DranoTro.Components
''' <summary>
''' XmlSerializer sees each ArrayList as a list of Object, so it can only write or read an element
''' whose runtime type is named here. Storing an object of any other type in one of these lists
''' makes serialization fail. This is why every component type kept in the collections is declared
''' on the class.
''' </summary>
<Serializable()> _
<System.Xml.Serialization.XmlInclude(GetType(Equipment))> _
<System.Xml.Serialization.XmlInclude(GetType(FendeTix.DranoTro.Components.LogEntry))> _
<System.Xml.Serialization.XmlInclude(GetType(FendeTix.DranoTro.Components.FollowUp))> _
<System.Xml.Serialization.XmlInclude(GetType(Automation))> _
<System.Xml.Serialization.XmlInclude(GetType(UserDefinedField))> _
<System.Xml.Serialization.XmlInclude(GetType(Asset))> _
<System.Xml.Serialization.XmlInclude(GetType(KnowledgeBaseArticle))> _
<System.Xml.Serialization.XmlInclude(GetType(FendeTix.DranoTro.Components.Product))> _
<System.Xml.Serialization.XmlInclude(GetType(Company))> _
<System.Xml.Serialization.XmlInclude(GetType(WorkOrder))> _
<System.Xml.Serialization.XmlInclude(GetType(User))> _
<System.Xml.Serialization.XmlInclude(GetType(Bulletin))> _
<System.Xml.Serialization.XmlInclude(GetType(FolderPermissionEntry))> _
<System.Xml.Serialization.XmlInclude(GetType(FendeTix.DranoTro.Components.Route))> _
Public Class Organization

#Region "Indexes"

    ''' <summary>
    ''' Most counters start at 50, while UserIds and BugIds have no initializer and so start at the
    ''' Integer default of zero.
    ''' </summary>
    Public FollowUpIds As Integer = 50
    Public WorkOrderIds As Integer = 50
    Public CompanyIds As Integer = 50
    Public AssetIds As Integer = 50
    Public UserIds As Integer
    Public BugIds As Integer
    Public KBIds As Integer = 50

#End Region

#Region "ArrayDatabases"
    ''' <summary>
    ''' Each list is an untyped ArrayList, so the compiler does not check what is added to it.
    ''' Folders is the exception: it is a single Folder object created per instance, not a list.
    ''' </summary>
    Public FollowUps As New ArrayList
    Public Folders As New Folder
    Public Users As New ArrayList
    Public Companies As New ArrayList
    Public Equipment As New ArrayList
    Public Bulletins As New ArrayList
    Public Products As New ArrayList

#Region "Added in 3.0.x"
    Public ProductTypes As New ArrayList
    Public Departments As New ArrayList
    Public Locations As New ArrayList
    Public WorkOrderStatuses As New ArrayList
    Public WorkOrderCategories As New ArrayList
    Public KnowledgeBaseCategories As New ArrayList
    Public Automations As New ArrayList
#End Region
#End Region

#Region "Organization_Constants"

    ''' <summary>
    ''' Every organization string starts as an empty string rather than Nothing, so code reading a
    ''' freshly built instance can concatenate or compare these fields without a null check.
    ''' </summary>
    Public Organization_Name As String = ""
    Public Organization_ServerName As String = ""
    Public Organization_Password As String = ""
    Public Organization_Description As String = ""
    Public Organization_Phone1 As String = ""
    Public Organization_Phone2 As String = ""
    Public Organization_Fax As String = ""
    Public Organization_Street1 As String = ""
    Public Organization_Street2 As String = ""
    Public Organization_City As String = ""
    Public Organization_State As String = ""
    Public Organization_Zip As String = ""
    Public Organization_Country As String = ""

#End Region

#Region "Settings Constants"

    'Server
    Public Settings_CurrentInstallationHistory As New ArrayList
    Public Settings_MinimizeToTrayStartup As Boolean
    Public Settings_StartServerStartup As Boolean
    Public Settings_AutoUpdateClientComputers As Boolean
    ''' <summary>
    ''' The two server ports default to consecutive values, 1988 and 1989. The web client keeps its
    ''' own port setting further down, which defaults to 80.
    ''' </summary>
    Public Settings_DefaultTCPipPort As Integer = 1988
    Public Settings_AuxiliarTCPipPort As Integer = 1989
    Public Settings_StartupSecurity As Boolean = False
    Public Settings_MaxLogEntries As Integer = 500
    Public Settings_LockServer As Boolean = False
    Public Settings_EnableRecycleBin As Boolean = True
    Public Settings_RecycleBinMaxValue As Integer = 500
    Public Settings_RecycleBinClearOnQuit As Boolean = False
    Public Settings_FenraNorCentralServerHost As String = "localhost"
    ''' <summary>
    ''' The archive path is built once, when the instance is constructed, from the current user's
    ''' Personal folder plus "\My Archives". Unlike the backup path, no directory is created for it.
    ''' </summary>
    Public Settings_ArchiveFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\My Archives"

    'Logging
    Public Settings_LastRead As Boolean = True
    Public Settings_LastWrite As Boolean = True
    Public Settings_LastModify As Boolean = True
    Public Settings_LastDelete As Boolean = True
    Public Settings_LastListContents As Boolean = True

    'Client
    Public Settings_DefaultIncomingWorkOrder As String = "\Work Orders\Incoming Work Orders"
    Public Settings_HideToTrayWhenMinimized As Boolean = False
    Public Settings_TipOfTheDay As Boolean = True
    Public Settings_AdvancedMemoryManagement As Boolean = True
    Public Settings_ClosureStatus As String = "Completed"
    Public Settings_CurrentVersion As String = ""

#Region "ForgottenPasswordNotification"

    Public Settings_ForgottenPasswordNotificationEnabled As Boolean = False
    Public Settings_ForgottenPasswordNotificationSubject As String = "Your DranoTro Web Client Account Password"
    ''' <summary>
    ''' In these templates, "{NewLine}" is literal text, not a line break, and bracketed tokens such
    ''' as [USER] and [PASSWORD] are also plain characters. Each message therefore stays one string
    ''' until something replaces the tokens. For example, this body holds the literal substring
    ''' "Dear [USER],{NewLine}".
    ''' </summary>
    Public Settings_ForgottenPasswordNotificationBody As String = "Dear [USER]," & "{NewLine}" & _
    "You asked to be sent your DranoTro Web Client account password earlier today, which returned the following: " & _
    "[PASSWORD]" & "{NewLine}" & "{NewLine}" & _
    "If you have any questions, please email us at admin@email.com." & "{NewLine}" & _
    "{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"

#End Region

#Region "AutomaticRequesterNotification"

    Public Settings_AutomaticRequesterNotificationEnabled As Boolean = False
    Public Settings_AutomaticRequesterNotificationSubject As String = "Work Order #[ID] Completed"
    Public Settings_AutomaticRequesterNotificationBody As String = "Dear [REQUESTER]," & _
    "{NewLine}" & "We thought you would like to know the work request you submitted, #[ID], has been completed.  Should you have any questions regarding the completion of this request, please contact us at admin@email.com." & _
    "{NewLine}" & "{NewLine}" & "Request Number: [ID]" & _
    "{NewLine}" & "Summary: [SUMMARY]" & "{NewLine}" & _
    "Date Submitted: [DATESUBMITTED]" & "{NewLine}" & "{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"


#End Region

#Region "AutomaticTechnicianNotification"

    Public Settings_AutomaticTechnicianNotificationEnabled As Boolean = False
    Public Settings_AutomaticTechnicianNotificationUpdate As Boolean = False
    Public Settings_AutomaticTechnicianNotificationSubject As String = "New Work Order Assignment (#[ID])"
    Public Settings_AutomaticTechnicianNotificationBody As String = "Dear [TECHNICIAN]," & _
    "{NewLine}" & "You have recently been assigned work order #[ID].  Shown below is a summary of the work order:" & _
    "{NewLine}" & "{NewLine}" & "Work Order #: [ID]" & "{NewLine}" & _
    "Summary: [SUMMARY]" & "{NewLine}" & "Description: [DESCRIPTION]" & "{NewLine}" & _
    "{NewLine}" & "Requester: [REQUESTER]" & "{NewLine}" & "Location: [LOCATION]" & "{NewLine}" & _
    "Department: [DEPARTMENT]" & "{NewLine}" & "Priority: [PRIORITY]" & "{NewLine}" & _
    "Date: [DATEASSIGNED]" & "{NewLine}" & "{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"


    ''' <summary>
    ''' The update body marks the change log as {ACTIONHISTORY} in braces, unlike the bracketed
    ''' tokens used elsewhere. Anything filling in this template has to match both styles.
    ''' </summary>
    Public Settings_AutomaticTechnicianNotificationUpdateSubject As String = "Work Order Update for Request #[ID]"
    Public Settings_AutomaticTechnicianNotificationUpdateBody As String = "Dear [TECHNICIAN]," & "{NewLine}" & _
    "In the last few moments, work order #[ID] has been updated.  Please check this work order for more details." & "{NewLine}" & "{NewLine}" & _
    "Here is a brief history of the changes made:" & "{NewLine}" & "{NewLine}" & "{ACTIONHISTORY}" & "{NewLine}" & _
    "{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff "
#End Region

#Region "AutomationNotifications"
    Public Settings_AutomationEnabled As Boolean = False
    ''' <summary>
    ''' These two members are Const, so they belong to the type rather than to an instance.
    ''' XmlSerializer does not write or read them, and unlike the neighbouring templates they cannot
    ''' differ between organizations or be changed at run time.
    ''' </summary>
    Public Const Settings_AutomationNotificationSubject As String = "New Automated Action"
    Public Const Settings_AutomationNotificationBody As String = "Dear [USER]," & _
    "{NewLine}" & "This is an automated message generated by the DranoTro System automation engine.  The following actions were recently performed on work order #[ID]:" & _
    "{NewLine}{NewLine}" & "Summary:   [SUMMARY]" & "{NewLine}" & _
    "Requester: [REQUESTER]" & "{NewLine}" & "Technician(s): [TECHNICIAN]" & "{NewLine}{NewLine}" & _
    "Action History:" & "{NewLine}" & "[ACTIONS]" & "{NewLine}" & _
    "{NewLine}" & "To view the exact changes made, please log on to your nearest Desktop or Web Client." & "{NewLine}" & _
    "Thanks," & "{NewLine}" & "Help Desk"

#End Region

#Region "WebClient"
    Public Settings_WebClientNotifyDesktopClients As Boolean = True
    Public Settings_WebClientTCPipPort As Integer = 80
    Public Settings_WebClientAllowUsersToRegisterAccounts As Boolean = True
    Public Settings_WebClientAllowUsersModifyContactInformation As Boolean = True
    Public Settings_WebClientAllowUsersViewWorkOrderDetails As Boolean = True
    Public Settings_WebClientAllowUsersEditWorkOrders As Boolean = True
    Public settings_WebClientAllowTechsEditWorkOrders As Boolean = True
    ''' <summary>
    ''' The restricted-field lists start empty, so a new organization restricts no fields until
    ''' entries are added.
    ''' </summary>
    Public Settings_WebClientUserRestrictedFields As New ArrayList
    Public Settings_WebClientAllowUsersTraverseFileSystem As Boolean = False
    Public Settings_WebClientWorkOrderRestrictedFields_Submit As New ArrayList
    Public Settings_WebClientWorkOrderRestrictedFields_View As New ArrayList
    Public Settings_WebClientHistoryScope As String = ""
#End Region

#Region "Profiles"

    ''' <summary>
    ''' Each profile is a separate User created per Organization instance, so two organizations
    ''' never share profile objects after construction.
    ''' </summary>
    Public Profiles_Administrator As FendeTix.DranoTro.Components.User = _
        New FendeTix.DranoTro.Components.User
    Public Profiles_Requester As FendeTix.DranoTro.Components.User = _
        New FendeTix.DranoTro.Components.User
    Public Profiles_Technician As FendeTix.DranoTro.Components.User = _
        New FendeTix.DranoTro.Components.User

#End Region

#Region "Client"

    Public Settings_ClientEnableDefaultCompletionFolder As Boolean = False
    Public Settings_ClientEnableClientNotification As Boolean = True
    Public Settings_ClientImportSettings As Boolean = False

#End Region

#Region "OutgoingEmailNotification"

    Public Settings_OEN_DispatchDelay As Integer = 20
    Public Settings_OEN_SMTP As String = "smtp.email.com"
    ''' <summary>
    ''' The SMTP port is stored as the string "25", not an Integer, so any code that needs a number
    ''' has to parse it.
    ''' </summary>
    Public Settings_OEN_SMTP_Port As String = "25"
    Public Settings_OEN_Email As String = "admin@email.com"
    Public Settings_SMTPAuthenticationEnable As Boolean = False
    ''' <summary>
    ''' The SMTP username and password have no initializer, so they stay Nothing, while the other
    ''' string settings start with text.
    ''' </summary>
    Public Settings_SMTPAuthenticationUsername As String
    Public Settings_SMTPAuthenticationPassword As String
    Public Settings_SMTPSPA As Boolean = False

#End Region

#Region "NewSubmissionNotification"

    Public Settings_NSN_Enable As Boolean = False
    ''' <summary>
    ''' The first new-submission contact list starts empty. [SUBMISSIONTOTAL] appears in both the
    ''' subject and the body, so both need the same count substituted.
    ''' </summary>
    Public Settings_NSN_ContactList1 As New ArrayList
    Public Settings_NSN_Summary1 As String = "[SUBMISSIONTOTAL] New Web Client Submission(s)"
    Public Settings_NSN_Body1 As String = "Dear [ADMINISTRATOR]," & "{NewLine}" & _
  "In the last few minutes, [SUBMISSIONTOTAL] new work order(s) have been submitted via the Web Client.  Please check the appropriate folder(s) for details." & "{NewLine}" & _
  "{NewLine}" & "[INCOMING]" & "{NewLine}" & "{NewLine}" & _
  "Thanks," & "{NewLine}" & "Help Desk Staff"

#End Region

#Region "OverdueWorkOrderNotification"

    Public Settings_OWN_Enable As Boolean = False
    Public Settings_OWN_ContactList As New ArrayList
    Public Settings_OWN_Summary As String = "[OVERDUETOTAL] Work Orders Overdue"
    Public Settings_OWN_Body As String = "Dear [USER]," & "{NewLine}" & _
   "In the last few minutes, it has been determined that [OVERDUETOTAL] work order(s) are overdue, " & _
   "which have yet to be completed.  The following work orders are currently past due:" & "{NewLine}" & _
   "{NewLine}" & "[OVERDUE]" & "{NewLine}" & _
   "{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"

#End Region

#Region "NewBulletinNotification"

    Public Settings_NBN_Enable As Boolean = False
    Public Settings_NBN_Summary As String = "New Bulletin Posted"
    Public Settings_NBN_Body As String = "Dear [USER]," & "{NewLine}" & _
     "In the last few minutes, a new bulletin which applies to you, has been posted.  " & _
     "You may view further details regarding this newly-posted bulletin by logging into the DranoTro Web Client." & "{NewLine}" & _
     "{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"

#End Region

#Region "RequestReceiptNotification"

    Public Settings_RRN_Enable As Boolean = False
    Public Settings_RRN_Summary As String = "Request Receipt #[ID]"
    ''' <summary>
    ''' The vbTab constants here are real tab characters joined in at compile time, so this body
    ''' mixes actual control characters with literal "{NewLine}" tokens.
    ''' </summary>
    Public Settings_RRN_Body As String = "Dear [REQUESTER]," & "{NewLine}" & _
 "We thought you would like to know the work request you submitted, #[ID], has been successfully received.  " & _
 "Should you have any questions regarding the status of this request, please contact us at admin@email.com." & _
 "{NewLine}" & "{NewLine}" & "Request Number:" & vbTab & _
 "[ID]" & "{NewLine}" & "Summary:" & vbTab & vbTab & "[SUMMARY]" & "{NewLine}" & _
 "Date Submitted:" & vbTab & "[DATESUBMITTED]" & "{NewLine}" & "{NewLine}" & _
 "Thanks," & "{NewLine}" & "Help Desk Staff"

#End Region

#Region "Follow-up"

    Public Settings_FollowUp_Enable As Boolean = False
    Public Settings_FollowUp_Summary As String = "Follow-up on work order #[ID]"
    Public Settings_FollowUp_Body As String = "Dear [REQUESTER]," & "{NewLine}" & _
"We wanted to ensure your satisfaction by following-up on your recently-completed work request.  " & _
"If the work performed was unsatisfactory or incomplete, " & _
"please contact us at admin@email.com.  Shown below is a summary of the work order:" & "{NewLine}" & _
"{NewLine}" & "Work Order #: [ID]" & "{NewLine}" & _
"Summary: [SUMMARY]" & "{NewLine}" & "Description: [DESCRIPTION]" & "{NewLine}" & _
"{NewLine}" & "Requester: [REQUESTER]" & "{NewLine}" & "Location: [LOCATION]" & "{NewLine}" & _
"Department: [DEPARTMENT]" & "{NewLine}" & "Priority: [PRIORITY]" & "{NewLine}" & _
"Date: [DATEASSIGNED]" & "{NewLine}" & "{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"
    Public Settings_FollowUp_Days As Integer = 3
#End Region

#Region "AutomaticRouting"
    Public Settings_AutomaticRoutingEnable As Boolean = False
    Public Settings_AutomaticRoutingRoutes As New ArrayList
    Public Settings_TransmitAccept As Boolean = False
    Public Settings_TransmitPath As String = "\Work Orders\Incoming Work Orders"
#End Region

    Public Settings_FirstRun As Boolean = True

#Region "AutoBackup"
    Public Settings_AutoBackupEnable As Boolean = True
    Public Settings_AutoBackupMaxCount As Integer = 20
    ''' <summary>
    ''' The initializer runs during construction, so merely creating an Organization can create the
    ''' Documents backup folder on disk as a side effect.
    ''' </summary>
    Public Settings_AutoBackupPath As String = GenerateBackupPath()
#End Region

#Region "UDFs"
    Public Settings_UserDefinedFields As New ArrayList
#End Region

#End Region
    ''' <summary>
    ''' Returns the backup folder under Documents and creates it if it is missing. For example, if
    ''' Documents is D:\Docs, the result is D:\Docs\My DranoTro Backups. If any exception occurs,
    ''' such as access being denied, it falls back to the ApplicationData folder itself and creates
    ''' no subfolder.
    ''' </summary>
    Public Function GenerateBackupPath() As String
        Try
            Dim newPath As String
            newPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\My DranoTro Backups"
            If System.IO.Directory.Exists(newPath) Then
                Return newPath
            Else
                System.IO.Directory.CreateDirectory(newPath)
                Return newPath
            End If
        Catch ex As System.Exception
            Dim newPath As String
            newPath = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            Return newPath
        End Try
    End Function

    Public Sub New()
        ' Field initializers run before this constructor body, so the path checked here is the one
        ' the initializer just produced. If that result is the ApplicationData fallback and it is
        ' missing, or the folder disappeared in the meantime, the path is generated again.
        If Not System.IO.Directory.Exists(Settings_AutoBackupPath) Then
            Settings_AutoBackupPath = GenerateBackupPath()
        End If
    End Sub

End Class
End Namespace
