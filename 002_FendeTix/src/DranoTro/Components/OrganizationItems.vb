Imports System.Xml.Serialization

Namespace DranoTro.Components
' The 2005 data classes that an old data file (Organization) holds and the upgrade tool reads.
' They keep the class names the old files were written with; the upgrade tool builds them in
' place of 010's current classes of the same names, which the server uses.

''' <summary>
''' A folder of the old file: its subfolders, its items (work orders and other objects) and its
''' path as a list of folder names from the root.
''' </summary>
<Serializable(), XmlInclude(GetType(WorkOrder)), XmlInclude(GetType(FolderPermissionEntry))> _
Public Class Folder
    Public FolderName As String
    Public Folders As New ArrayList
    Public FolderItems As New ArrayList
    Public FolderType As TheFolderType = TheFolderType.Folder
    Public FolderPermissionEntries As New ArrayList
    Public FolderDateCreated As New DateTime
    Public FolderIsRestricted As Boolean = False
    Public FolderPath As New ArrayList

    Public Sub New()
    End Sub
    Public Sub New(ByVal Name As String)
        FolderName = Name
    End Sub
    Public Sub New(ByVal Name As String, ByVal FolderType As TheFolderType)
        FolderName = Name
        Me.FolderType = FolderType
    End Sub

    ''' <summary>
    ''' The path as "\A\B"; the root folder, with an empty path, gives "".
    ''' </summary>
    Public Function GetFolderPath() As String
        Dim ReturnedValue As String = ""
        For Each Name As String In FolderPath
            ReturnedValue += "\" & Name
        Next
        Return ReturnedValue
    End Function
End Class

<Serializable(), XmlInclude(GetType(WorkOrderItem)), XmlInclude(GetType(WorkOrderAttachment)), XmlInclude(GetType(WorkOrderAsset))> _
Public Class WorkOrder
    Public WoId As Integer
    Public WoPath As String = ""
    Public WoSummary As String = ""
    Public WoCompany As String = ""
    Public WoDepartment As String = ""
    Public WoLocation As String = ""
    Public WoCategory As String = ""
    Public WoPriority As Integer
    Public WoStatus As String = ""
    Public WoSupportRepresentative As String = ""
    Public WoRequester As String = ""
    Public WoDateAssigned As String = ""
    Public WoDateDue As String = ""
    Public WoDateCompleted As String = ""
    Public WoProblemDescription As String = ""
    Public WoProblemResolution As String = ""
    Public WoCreatedBy As String = ""
    Public WoHours As String = ""
    Public WoCharge As String = ""
    Public WoApproved As Boolean
    Public WoProperties As New WoProperties
    ''' <summary>
    ''' Technician user names.
    ''' </summary>
    Public WoTechnician As New ArrayList
    Public WoItems As New ArrayList
    Public WoFileAttachments As New ArrayList
    Public WoAssetInformation As New ArrayList
    ''' <summary>
    ''' One two-item list per user-defined field: the field name, then its value.
    ''' </summary>
    Public WoUserDefinedInformation As New ArrayList
    Public WoAutomations As New ArrayList
End Class

<Serializable()> Public Class WorkOrderAsset
    Public Asset_ID As Integer
    Public Asset_Name As String = ""
End Class

<Serializable()> Public Class User
    Public User_ID As Integer
    Public User_Name As String = ""
    Public User_Password As String = ""
    Public User_SecurityRestrictions As New ArrayList
    Public User_Type As TheUserType
    Public User_LastName As String = ""
    Public User_FirstName As String = ""
    Public User_Email As String = ""
    Public User_Phone As String = ""
    Public User_Department As String = ""
    Public User_Location As String = ""
    Public User_Company As String = ""
    Public User_Comments As String = ""
    Public User_HourlyRate As String = ""
    Public User_AuthenticateActiveDirectory As Boolean
    ''' <summary>
    ''' Notes as "summary|date|details" strings.
    ''' </summary>
    Public User_Notes As New ArrayList
End Class

<Serializable()> Public Class Company
    Public Company_ID As Integer
    Public Company_Name As String = ""
    Public Company_IsClient As Boolean
    Public Company_IsVendor As Boolean
    Public Company_IsManufacturer As Boolean
    Public Company_Phone1 As String = ""
    Public Company_Fax As String = ""
    Public Company_Street1 As String = ""
    Public Company_Street2 As String = ""
    Public Company_City As String = ""
    Public Company_State As String = ""
    Public Company_Zip As String = ""
    Public Company_Country As String = ""
    Public Company_Notes As String = ""
End Class

<Serializable()> Public Class Asset
    Public Asset_ID As Integer
    Public Asset_Name, Asset_Product, Asset_Vendor, Asset_Manufacturer, Asset_SerialNo, Asset_BarCode, Asset_Cost As String
    Public Asset_AllocatedTo, Asset_AllocatedType As String
    Public Asset_DateAcquired As String
    Public Asset_Comments, Asset_PartNo, Asset_Support, Asset_Warranty, Asset_PrimaryOwner, Asset_PrimaryOwnerContactInformation As String
    Public Asset_ComputerName, Asset_Domain, Asset_Monitor, Asset_Model, Asset_Type, Asset_Bios, Asset_ComputerManufacturer As String
    Public Asset_PhysicalMemoryTotal, Asset_PhysicalMemoryFree, Asset_VirtualMemoryTotal, Asset_VirtualMemoryFree, Asset_PageFileSize As String
    Public Asset_VideoCardName, Asset_VideoCardMemory, Asset_VideoCardProcessor, Asset_Mouse, Asset_Keyboard, Asset_SoundDevice As String
    Public Asset_OperatingSystemName, Asset_OperatingSystemVersion, Asset_OperatingSystemManufacturer, Asset_OperatingSystemWindowsDirectory, Asset_OperatingSystemLocal As String
    Public Asset_MapToIP As String
    Public Asset_KeepUpToDate As Boolean
    Public Asset_History As String
End Class

<Serializable()> Public Class KnowledgeBaseArticle
    Public Article_ID As Integer
    Public Article_Title As String = ""
    Public Article_Category As String = ""
    Public Article_Keywords As String = ""
    Public Article_Description As String = ""
    Public Article_Resolution As String = ""
    Public Article_PublishedBy As String = ""
    Public Article_PublishDate As String = ""
    ''' <summary>
    ''' One two-item list per question: the question, then its answer.
    ''' </summary>
    Public Article_FAQs As New ArrayList
End Class

<Serializable()> Public Class Bulletin
    Public Bulletin_ID As Integer
    Public Bulletin_Summary As String = ""
    Public Bulletin_Description As String = ""
    Public Bulletin_ExpirationDate As Date
    Public Bulletin_Notify As Boolean
    Public Bulletin_DatePosted As Date
End Class

''' <summary>
''' A user-defined work order field: its name, data type and the choices of a list field.
''' </summary>
<Serializable()> Public Class UserDefinedField
    Public Field_Name As String = ""
    Public Field_DataType As TheUserDefinedDataType = TheUserDefinedDataType.Text
    Public Field_Items As New ArrayList
End Class

' Held in old files but not converted: the upgrade tool only needs to read past them.
<Serializable()> Public Class FollowUp
End Class
<Serializable()> Public Class Product
End Class
<Serializable()> Public Class Route
End Class

End Namespace
