' Serializable description of one client: contact and address details, an identifier string, a
' version string and a notification flag.
Namespace DranoTro.Components
<Serializable()> _
Public Class ClientProperties
    Public Client_CompanyName As String
    Public Client_Name As String
    ''' <summary>
    ''' This default and the product version below are read from the running machine and application
    ''' when an instance is created, so a new object reports local values until they are
    ''' overwritten.
    ''' </summary>
    Public Client_OperatingSystem As String = Environment.OSVersion.Version.ToString
    Public Client_GUID As String
    Public Client_DesktopClientversion As String = Application.ProductVersion
    Public Client_Description As String
    Public Client_Phone1 As String
    Public Client_Phone2 As String
    Public Client_Street1 As String
    Public Client_City As String
    Public Client_State As String
    Public Client_Zip As String
    Public Client_Country As String
    Public Client_EnableClientNotification As Boolean
End Class
End Namespace
