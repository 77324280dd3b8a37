' Wraps calls to WebServicesLayer.Services.Service, one function per remote operation. Many calls
' pass the signed-in user's name and password from modCurrentSession.CurrentUser. Objects travel
' as strings, written by dtFunctions.GetSerializedClass and read back by GetDeserializedClass.
' Every wrapper that calls the service catches all exceptions and returns a neutral result
' (Nothing, False, 0, TheRequestResponse.Unknown or code 12), so callers cannot tell a failed call
' from an empty or negative answer. ISErrorType lets callers check whether a returned object is a
' response-code name rather than data.
Option Strict On
Option Explicit On

Imports FendeTix.Components.Toolbar
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms.modForms
Imports System.Windows.Forms
Imports FendeTix.DranoTro.Management.CurrentSession
Namespace DranoTro.RemoteAccess.Service
Module modService
    Function System_GetInitialCollection(ByVal Path As String) As Object
        Try
            ' Field names come from frmMain.GenerateListViewFieldNames, so both frmMain and a
            ' current user must exist. Otherwise the exception is caught and Nothing is returned.
            Return FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.System_GetInitialCollection(modCurrentSession.CurrentUser.User_Name, modCurrentSession.CurrentUser.User_Password, Path, DranoTro.Forms.modForms.frmMain.GenerateListViewFieldNames())
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' A String counts as an error only when it equals the name of a TheRequestResponse member. Any
    ''' non-String value, including Nothing, returns True, so only a string that names no member is
    ''' treated as data.
    ''' </summary>
    Function ISErrorType(ByVal TypeObject As Object) As Boolean
        If TypeOf TypeObject Is String Then
            Dim TypeList As Array = [Enum].GetValues(GetType(TheRequestResponse))
            For Each Error_Type As TheRequestResponse In TypeList
                If CType(Error_Type, [Enum]).ToString = TypeObject.ToString Then Return True
            Next
            Return False
        Else
            Return True
        End If
    End Function
    Function Folders_GetFolderContentsList(ByVal Path As String, ByVal FieldNames() As String) As Object
        Try
            ' This path is never sent to the server. Nothing is returned for it, the same result
            ' as when no user is signed in.
            If Path = "\Search Results" Then Return Nothing
            If CurrentUser Is Nothing = False Then
                Return FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Folders_GetFolderContentsList(modCurrentSession.CurrentUser.User_Name, modCurrentSession.CurrentUser.User_Password, Path, FieldNames)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Function Folders_RetrieveSpecialFolderItems(ByVal FolderType As FendeTix.DranoTro.Components.Services.Server.TheFolderType, ByVal FieldNames() As String) As Object
        Try
            ' Without a signed-in user the service is not called and Nothing is returned.
            If CurrentUser Is Nothing = False Then

                Return FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Folders_RetrieveSpecialFolderItems(modCurrentSession.CurrentUser.User_Name, modCurrentSession.CurrentUser.User_Password, FolderType, FieldNames)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Function Folders_RetrieveFolderSecurityProperties(ByVal UserName As String, ByVal Password As String, ByVal Path As String) As FendeTix.DranoTro.Components.FolderSecurityProperties
        Try
            ' Uses the credentials passed in rather than the session user. The returned string is
            ' deserialized into FolderSecurityProperties.
            Dim ProperitesString As String = FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Folders_RetrieveFolderSecurityProperties(UserName, Password, Path)
            Return CType(dtFunctions.GetDeserializedClass(ProperitesString, GetType(FendeTix.DranoTro.Components.FolderSecurityProperties)), FendeTix.DranoTro.Components.FolderSecurityProperties)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Function Folders_GetFolderTreeView(ByVal SpecialFolders As Boolean) As Object
        Try
            ' If the service result is not an Object array, the cast throws and Nothing comes
            ' back. There is no CurrentUser check here, so a missing session also ends in Nothing
            ' through the catch.
            Return CType(FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Folders_GetFolderTreeView(modCurrentSession.CurrentUser.User_Name, modCurrentSession.CurrentUser.User_Password, SpecialFolders), Object())
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Function Folders_Properties(ByVal Path As String) As FendeTix.DranoTro.Components.FolderProperties
        Try
            ' Only the path is sent, with no credentials.
            Return CType(dtFunctions.GetDeserializedClass(FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Folders_Properties(Path), GetType(FendeTix.DranoTro.Components.FolderProperties)), FendeTix.DranoTro.Components.FolderProperties)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Function WorkOrder_Statistics(ByVal Search As FendeTix.DranoTro.Components.Search) As FendeTix.DranoTro.Components.ReportQuery
        Try
            ' The search is serialized with its runtime type. A Nothing search throws on GetType
            ' and yields Nothing.
            Dim QueryResponse As String = FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.WorkOrder_Statistics(modCurrentSession.CurrentUser.User_Name, modCurrentSession.CurrentUser.User_Password, dtFunctions.GetSerializedClass(Search, Search.GetType))
            Return CType(dtFunctions.GetDeserializedClass(QueryResponse, GetType(FendeTix.DranoTro.Components.ReportQuery)), ReportQuery)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Function WorkOrder_MoveUp(ByVal WoID As Integer) As Boolean
        Try
            ' The server's Boolean is passed through. False also stands for any exception, and no
            ' credentials are sent.
            Return FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.WorkOrder_MoveUp(WoID)
        Catch ex As Exception
            Return False
        End Try
    End Function
    Function WorkOrder_MoveDown(ByVal WoID As Integer) As Boolean
        Try
            Return FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.WorkOrder_MoveDown(WoID)
        Catch ex As Exception
            Return False
        End Try
    End Function
#Region " User Related "
    Function User_Authenticate(ByVal Username As String, ByVal Password As String) As Boolean
        Try
            ' A thrown exception reads the same as a rejected login.
            Return FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.User_Authenticate(Username, Password)
        Catch ex As Exception
            Return False
        End Try
    End Function
    Function User_GetUserByLogin(ByVal UserName As String, ByVal Password As String) As FendeTix.DranoTro.Components.User
        Try
            Dim User_Data As String = FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.User_GetUserByLogin(UserName, Password)
            Return CType(dtFunctions.GetDeserializedClass(User_Data, GetType(FendeTix.DranoTro.Components.User)), FendeTix.DranoTro.Components.User)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Function User_GetUser(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserNameToGet As String, ByRef RequestResponse As TheRequestResponse, ByVal SessionSecurityRestrictions As FendeTix.DranoTro.Components.UserSecurityPolicy) As FendeTix.DranoTro.Components.User
        Try
            ' The service answers either with a numeric response code or with a serialized User
            ' string, and IsNumeric picks the branch. A code is handed back through
            ' RequestResponse while the function returns Nothing.
            Dim ServiceResponse As Object = FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.User_GetUser(AdministratorUserName, AdministratorPassword, UserNameToGet, dtFunctions.GetSerializedClass(SessionSecurityRestrictions, GetType(FendeTix.DranoTro.Components.UserSecurityPolicy)))
            If IsNumeric(ServiceResponse) Then
                RequestResponse = CType(ServiceResponse, TheRequestResponse)
                Return Nothing
            Else
                ' A User string sets RequestResponse to True. Any exception, including a failed
                ' deserialization, sets it to Unknown.
                RequestResponse = TheRequestResponse.[True]
                Return CType(dtFunctions.GetDeserializedClass(CType(ServiceResponse, String), GetType(FendeTix.DranoTro.Components.User)), FendeTix.DranoTro.Components.User)
            End If
        Catch ex As Exception
            RequestResponse = TheRequestResponse.Unknown
            Return Nothing
        End Try
    End Function
    Function User_GetUser(ByVal UserName As String, ByRef RequestResponse As TheRequestResponse) As FendeTix.DranoTro.Components.User
        Try
            ' Same protocol as the overload above, but it uses the session user's credentials and
            ' serialized security restrictions instead of arguments.
            Dim ServiceResponse As Object = FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.User_GetUser(modCurrentSession.CurrentUser.User_Name, modCurrentSession.CurrentUser.User_Password, UserName, dtFunctions.GetSerializedClass(modCurrentSession.CurrentUser.User_SecurityRestrictions, GetType(FendeTix.DranoTro.Components.UserSecurityPolicy)))
            If IsNumeric(ServiceResponse) Then
                RequestResponse = CType(ServiceResponse, TheRequestResponse)
                Return Nothing
            Else
                RequestResponse = TheRequestResponse.[True]
                Return CType(dtFunctions.GetDeserializedClass(CType(ServiceResponse, String), GetType(FendeTix.DranoTro.Components.User)), FendeTix.DranoTro.Components.User)
            End If
        Catch ex As Exception
            RequestResponse = TheRequestResponse.Unknown
            Return Nothing
        End Try
    End Function
    Function User_GetUser(ByVal UserId As Integer, ByRef RequestResponse As TheRequestResponse) As FendeTix.DranoTro.Components.User
        Try
            ' Looks the user up by numeric ID through User_GetUserById; otherwise it matches the
            ' name overload.
            Dim ServiceResponse As Object = FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.User_GetUserById(modCurrentSession.CurrentUser.User_Name, modCurrentSession.CurrentUser.User_Password, UserId, dtFunctions.GetSerializedClass(modCurrentSession.CurrentUser.User_SecurityRestrictions, GetType(FendeTix.DranoTro.Components.UserSecurityPolicy)))
            If IsNumeric(ServiceResponse) Then
                RequestResponse = CType(ServiceResponse, TheRequestResponse)
                Return Nothing
            Else
                RequestResponse = TheRequestResponse.[True]
                Return CType(dtFunctions.GetDeserializedClass(CType(ServiceResponse, String), GetType(FendeTix.DranoTro.Components.User)), FendeTix.DranoTro.Components.User)
            End If
        Catch ex As Exception
            RequestResponse = TheRequestResponse.Unknown
            Return Nothing
        End Try
    End Function
    Function User_ChangeRestrictions(ByVal Username As String, ByVal UserSecurityRestrictions As FendeTix.DranoTro.Components.UserSecurityPolicy) As TheRequestResponse
        Try
            ' The server's answer is cast straight to TheRequestResponse, and an exception gives
            ' Unknown.
            Return CType(FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.User_ChangeRestrictions(modCurrentSession.CurrentUser.User_Name, modCurrentSession.CurrentUser.User_Password, Username, dtFunctions.GetSerializedClass(UserSecurityRestrictions, UserSecurityRestrictions.GetType)), TheRequestResponse)
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function
    Function User_GetUserDepartmentLocation(ByVal Username As String) As Object()
        Try
            ' Only the user name is sent, and the reply must be an Object array or Nothing is
            ' returned.
            Return CType(FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.User_GetUserDepartmentLocation(Username), Object())
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region
#Region " Server / Client Related "
    Function Server_CheckVersion() As TheRequestResponse
        Try
            ' Sends the running product version and AssemblyGUID. Any exception returns the fixed
            ' code 12 cast to TheRequestResponse.
            Return CType(FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Server_CheckVersion(Application.ProductVersion.ToString, AssemblyGUID), TheRequestResponse)
        Catch ex As Exception
            Return CType(12, TheRequestResponse)
        End Try
    End Function
    Function Server_CreateClient() As TheRequestResponse
        Try
            ' The ClientProperties held in ModSettings is serialized with its runtime type.
            Dim Serlialized_Client_Properties As String = dtFunctions.GetSerializedClass(FendeTix.DranoTro.Settings.ModSettings.ClientProperties, FendeTix.DranoTro.Settings.ModSettings.ClientProperties.GetType)
            Dim TestComplete As FendeTix.DranoTro.Components.ClientProperties = FendeTix.DranoTro.Settings.ModSettings.ClientProperties
            ' The user name passes through FormatDataBaseText before sending, unlike in
            ' Server_EditClient. The reply is cast to TheRequestResponse, with 12 on any
            ' exception.
            Return CType(FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Server_CreateClient(dtFunctions.FormatDataBaseText(CurrentUser.User_Name, False), Serlialized_Client_Properties), TheRequestResponse)
        Catch ex As Exception
            Return CType(12, TheRequestResponse)
        End Try
    End Function
    Sub Server_DisconnectClient(ByVal GUID As String)
        Try
            ' Errors are swallowed, so disconnecting never throws to the caller.
            FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Server_DisconnectClient(GUID)
        Catch ex As Exception
        End Try
    End Sub
    Function Server_EditClient() As Boolean
        Try
            Dim Serlialized_Client_Properties As String = dtFunctions.GetSerializedClass(FendeTix.DranoTro.Settings.ModSettings.ClientProperties, FendeTix.DranoTro.Settings.ModSettings.ClientProperties.GetType)
            ' Sends the session user name as it stands, with the same serialized ClientProperties
            ' as Server_CreateClient.
            Return FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Server_EditClient(CurrentUser.User_Name, Serlialized_Client_Properties)
        Catch ex As Exception
            Return False
        End Try
    End Function
    Function Server_GetClients() As Object
        Try
            Return FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Server_GetClients()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Function Server_GetClientInformation(ByVal GUID As String) As FendeTix.DranoTro.Components.ClientProperties
        Try
            ' Fetches the serialized client record for the given GUID and deserializes it into
            ' ClientProperties.
            Dim SerializedClientProperties As String = FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Server_GetClientInformation(GUID)
            Return CType(dtFunctions.GetDeserializedClass(SerializedClientProperties, GetType(FendeTix.DranoTro.Components.ClientProperties)), FendeTix.DranoTro.Components.ClientProperties)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Function Server_GetServerProperties() As FendeTix.DranoTro.Components.ServerProperties
        Try
            Return CType(dtFunctions.GetDeserializedClass(FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Server_GetServerProperties(), GetType(FendeTix.DranoTro.Components.ServerProperties)), FendeTix.DranoTro.Components.ServerProperties)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Function Server_GetWebClientPort() As Integer
        Try
            Return FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Server_GetWebClientPort()
        Catch ex As Exception
            ' Return Nothing in an Integer function yields 0, so a failed lookup reports port 0.
            Return Nothing
        End Try
    End Function
#End Region
    Function Collection_Add(ByVal CollectionMode As TheObjectType, ByVal ItemName As String) As Boolean
        Try
            ' The TheObjectType value is sent as its Integer through CInt, so the server sees the
            ' enum's numeric value.
            Return FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Collection_Add(CInt(CollectionMode), ItemName)
        Catch ex As Exception
            Return False
        End Try
    End Function
    Function Collection_Remove(ByVal CollectionMode As TheObjectType, ByVal ItemName As String) As Boolean
        Try
            Return FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Collection_Remove(CInt(CollectionMode), ItemName)
        Catch ex As Exception
            Return False
        End Try
    End Function
    Function Collection_GetAll(ByVal CollectionMode As TheObjectType) As Object()
        Try
            ' Nothing on failure, which callers can tell apart from an empty array returned by the
            ' server.
            Return FendeTix.DranoTro.Components.WebServicesLayer.Services.Service.Collection_GetAll(CInt(CollectionMode))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Module

End Namespace
