' Shared helpers for the web pages. Most members keep per-session state in the ASP.NET session:
' the user, work orders, lookup state, navigation flags and cached field definitions. The module
' also holds a lazily created web-service client, cached server properties, and builders for
' report column lists. Field definitions are fetched once per session and object type, then feed
' both the reference-name lookup and the column builders. The service client and server properties
' live in shared storage rather than the session, while every session-backed member needs an
' active HttpContext with session state.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Services.Server

Public Module dtMain
    Friend AssemblyKey As String = "YOUR_ASSEMBLY_KEY"

    ''' <summary>
    ''' The message ctrlRedirect and ctrlWorkOrderPanel show. 0 is none; Home sends 3 and 4 as
    ''' numbers. The panel's names are the same messages as the redirect page's.
    ''' </summary>
    Public Enum TheRequestType
        ''' <summary>
        ''' Members count up from 1, so Modification is 10. The later members are aliases that share
        ''' an earlier member's value: for example, Home and Modification are both 10, and
        ''' Unauthorized is 3.
        ''' </summary>
        Success = 1
        InputRequired
        RestrictionsApply
        IncorrectLogin
        UnspecifiedError
        UserNotFound
        SettingsSaved
        SendPasswordRecovery
        NotFound
        Modification
        Successful = Success
        Input = InputRequired
        Unauthorized = RestrictionsApply
        IncorrectCredentials = IncorrectLogin
        [Error] = UnspecifiedError
        Home = Modification
    End Enum
    ''' <summary>
    ''' Encodes the whole text only when a case-insensitive search finds "&lt;script". Any other
    ''' text, including markup, comes back unchanged: "&lt;b&gt;Hi&lt;/b&gt;" is returned as is,
    ''' while "&lt;SCRIPT&gt;x" becomes "&amp;lt;SCRIPT&amp;gt;x".
    ''' </summary>
    Public Function DetermineHtmlFormatting(ByVal Text As String) As String
        Dim strText As String = Text.ToLower()
        Dim strResult As String = Text

        If strText.Contains("<script") Then
            strResult = System.Web.HttpUtility.HtmlEncode(Text)
        End If

        Return strResult

    End Function

    Private varCurrentServicePort As Integer = 1988
    Private varCurrentServiceURL As String
    Public Property CurrentServiceURL() As String
        Get
            Return varCurrentServiceURL
        End Get
        Set(ByVal value As String)
            varCurrentServiceURL = value
        End Set
    End Property

    ''' <summary>
    ''' Creates the client on first use and sets its Url from CurrentServiceURL only at that moment,
    ''' so changing CurrentServiceURL later does not reach an existing client unless the setter
    ''' replaces it. If creating the client or setting the Url throws, a fresh client is stored
    ''' without CurrentServiceURL being applied.
    ''' </summary>
    Public Property CurrentService() As ServerComponentService
        Get
            Try
                If WebServicesLayer.Services.Service Is Nothing Then
                    WebServicesLayer.Services.Service = New ServerComponentService
                    WebServicesLayer.Services.Service.Url = CurrentServiceURL

                End If
            Catch ex As Exception
                WebServicesLayer.Services.Service = New ServerComponentService
            End Try

            Return WebServicesLayer.Services.Service
        End Get
        Set(ByVal value As ServerComponentService)
            WebServicesLayer.Services.Service = value
        End Set
    End Property

    Public ReadOnly Property CurrentFieldDefinitions(ByVal ObjectType As TheObjectType) As FendeTix.DranoTro.Components.Fields.FieldDefinitionCollection
        Get
            ' Each object type gets its own session entry; for example, the Asset definitions are
            ' kept under "FieldDefinitions_Asset".
            Dim strFieldDefinitionCollectionName As String = "FieldDefinitions_" & ObjectType.ToString
            ' Fetches again when the entry is missing or holds something other than a collection,
            ' so the fetch normally runs once per session and object type.
            If Not TypeOf (System.Web.HttpContext.Current.Session(strFieldDefinitionCollectionName)) Is Fields.FieldDefinitionCollection Then
                System.Web.HttpContext.Current.Session(strFieldDefinitionCollectionName) = FieldManagement.Field_RetrieveFields(ObjectType)
            End If
            Return System.Web.HttpContext.Current.Session(strFieldDefinitionCollectionName)
        End Get
    End Property

    Public Function GetFieldDefinitionByReferenceName(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As Fields.FieldDefinition
        Try
            ' Returns the first definition whose reference name matches. Any exception while
            ' loading or scanning also yields Nothing, so callers cannot tell a failure from a
            ' missing field.
            For Each FieldDefinitionItem As Fields.FieldDefinition In CurrentFieldDefinitions(ObjectType)
                If FieldDefinitionItem.Field_ReferenceName = FieldReferenceName Then
                    Return FieldDefinitionItem
                End If
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Only the query's ReportQuery_Type is used, so this gives the same columns as the type-based
    ''' overload.
    ''' </summary>
    Public Function GenerateLookupColumns(ByVal CurrentReportQuery As DranoTro.Components.ReportQuery)
        Return GenerateLookupColumns(CurrentReportQuery.ReportQuery_Type)
    End Function

    Public Function GenerateLookupColumns(ByVal ReportQueryType As TheCurrentReportType)
        Dim FieldReferenceNamesToInclude() As String

        'Types to get fields from
        Dim ObjectType As TheObjectType
        ' The work-order cases leave FieldReferenceNamesToInclude as Nothing, which later switches
        ' selection to flags in each field's properties. A report type not listed here leaves
        ' ObjectType at its default value 0 and the name list unset.
        Select Case ReportQueryType
            Case TheCurrentReportType.AssetReport, TheCurrentReportType.SearchAsset : ObjectType = TheObjectType.Asset : FieldReferenceNamesToInclude = New String() {"Asset_Name", "Identifier", "Asset_AllocatedTo", "Asset_Vendor", "Asset_Cost"}
            Case TheCurrentReportType.CompanyReport, TheCurrentReportType.SearchCompany : ObjectType = TheObjectType.Company : FieldReferenceNamesToInclude = New String() {"Company_Name", "Identifier", "Company_Phone1", "Company_Type"}
            Case TheCurrentReportType.KnowledgeBaseReport, TheCurrentReportType.SearchKnowledgeBase : ObjectType = TheObjectType.KnowledgeBase : FieldReferenceNamesToInclude = New String() {"Knowledge_Base_Title", "Identifier", "Knowledge_Base_Category", "Knowledge_Base_PublishedBy", "Knowledge_Base_PublishDate"}
            Case TheCurrentReportType.UserReport, TheCurrentReportType.SearchUser, TheCurrentReportType.SearchRequester : ObjectType = TheObjectType.User : FieldReferenceNamesToInclude = New String() {"User_Name", "Identifier", "User_FullName", "User_Location", "User_Department", "User_Company", "User_Type"}
            Case TheCurrentReportType.WorkOrderHistoryReport : ObjectType = TheObjectType.WorkOrder
            Case TheCurrentReportType.WorkOrderReport : ObjectType = TheObjectType.WorkOrder
            Case TheCurrentReportType.WorkOrderSearchResult, TheCurrentReportType.SearchWorkOrder, TheCurrentReportType.AllWorkOrders : ObjectType = TheObjectType.WorkOrder
            Case TheCurrentReportType.UserSearchResult : ObjectType = TheObjectType.User : FieldReferenceNamesToInclude = New String() {"User_Name", "Identifier", "User_FullName", "User_Location", "User_Department", "User_Company", "User_Type"}
        End Select

        Dim columns As New ArrayList

        ' Columns hold each definition's display name (Field_Name), while matching uses the
        ' reference name.
        For Each FieldDefinitionItem As Fields.FieldDefinition In CurrentFieldDefinitions(ObjectType)
            If FieldReferenceNamesToInclude IsNot Nothing Then
                If Array.IndexOf(FieldReferenceNamesToInclude, FieldDefinitionItem.Field_ReferenceName) > -1 Then
                    ' Only the name at index 0 of the list moves to the front; the rest keep the
                    ' order of the field definitions, not the list order. For example, if Company
                    ' definitions arrive as Identifier, Company_Type, Company_Name, the columns
                    ' come out as the names of Company_Name, Identifier, Company_Type.
                    If Array.IndexOf(FieldReferenceNamesToInclude, FieldDefinitionItem.Field_ReferenceName) = 0 Then
                        columns.Insert(0, FieldDefinitionItem.Field_Name)
                    Else
                        columns.Add(FieldDefinitionItem.Field_Name)
                    End If
                End If
            Else
                ' The work-order report types put the Work_Order_Summary field first. History uses
                ' the VisibleInHistory flag, and WorkOrderReport uses the same
                ' VisibleInSearchResults flag as the search cases.
                Select Case ReportQueryType
                    Case TheCurrentReportType.WorkOrderSearchResult, TheCurrentReportType.SearchWorkOrder, TheCurrentReportType.AllWorkOrders
                        If FieldDefinitionItem.Field_Properties.Contains("VisibleInSearchResults") Then
                            If FieldDefinitionItem.Field_ReferenceName = "Work_Order_Summary" Then
                                columns.Insert(0, FieldDefinitionItem.Field_Name)
                            Else
                                columns.Add(FieldDefinitionItem.Field_Name)
                            End If
                        End If
                    Case TheCurrentReportType.WorkOrderHistoryReport
                        If FieldDefinitionItem.Field_Properties.Contains("VisibleInHistory") Then
                            If FieldDefinitionItem.Field_ReferenceName = "Work_Order_Summary" Then
                                columns.Insert(0, FieldDefinitionItem.Field_Name)
                            Else
                                columns.Add(FieldDefinitionItem.Field_Name)
                            End If
                        End If
                    Case TheCurrentReportType.WorkOrderReport
                        If FieldDefinitionItem.Field_Properties.Contains("VisibleInSearchResults") Then
                            If FieldDefinitionItem.Field_ReferenceName = "Work_Order_Summary" Then
                                columns.Insert(0, FieldDefinitionItem.Field_Name)
                            Else
                                columns.Add(FieldDefinitionItem.Field_Name)
                            End If
                        End If
                End Select

            End If

        Next
        ' The result is a String array, although the function's declared return type is Object.
        Return columns.ToArray(GetType(String))
    End Function

    ''' <summary>
    ''' Module fields are shared, so the cached properties serve every session until ReRetrieve or
    ''' the setter replaces them.
    ''' </summary>
    Private xCurrentServerProperties As ServerProperties
    Public Property CurrentServerProperties(Optional ByVal ReRetrieve As Boolean = False) As ServerProperties
        Get
            If xCurrentServerProperties Is Nothing Or ReRetrieve = True Then
                ' The service returns a serialized string, which is turned back into a
                ' ServerProperties through GetDeserializedClass; passing ReRetrieve as True forces
                ' this call even when a value is cached.
                Dim strSerializedServer = CurrentService.Server_GetServerProperties()
                xCurrentServerProperties = GetDeserializedClass(strSerializedServer, GetType(ServerProperties))
            End If
            Return xCurrentServerProperties
        End Get

        Set(ByVal value As ServerProperties)
            xCurrentServerProperties = value
        End Set
    End Property

    ' Contains the current instantiated class
    Public Property CurrentUser() As User
        Get
            ' Each read copies the session's user into WebServicesLayer.Services.CurrentUser, so
            ' that copy is re-synced before the session value is returned.
            WebServicesLayer.Services.CurrentUser = System.Web.HttpContext.Current.Session("CurrentUser")
            Return System.Web.HttpContext.Current.Session("CurrentUser")
        End Get
        Set(ByVal value As User)
            ' The setter writes both places, keeping the service layer's user and the session
            ' entry the same object.
            WebServicesLayer.Services.CurrentUser = value
            System.Web.HttpContext.Current.Session("CurrentUser") = value
        End Set
    End Property

    ' Contains the current instantiated class
    Public Property CurrentWorkOrder() As WorkOrder
        Get
            Return System.Web.HttpContext.Current.Session("CurrentWorkOrder")
        End Get
        Set(ByVal value As WorkOrder)
            System.Web.HttpContext.Current.Session("CurrentWorkOrder") = value
        End Set
    End Property

    'Contains a work order that is currently being modified
    Public Property CurrentModifyWorkOrder() As WorkOrder
        Get
            ' This uses its own session key, apart from CurrentWorkOrder, so both work orders can
            ' be held at the same time.
            Return System.Web.HttpContext.Current.Session("CurrentModifyWorkOrder")
        End Get
        Set(ByVal value As WorkOrder)
            System.Web.HttpContext.Current.Session("CurrentModifyWorkOrder") = value
        End Set
    End Property

    'Contains the current search field sort
    Public Property CurrentSearchFieldSort() As String
        Get
            ' CType yields Nothing when the session entry is missing.
            Return CType(System.Web.HttpContext.Current.Session("CurrentSearchFieldSort"), String)
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session("CurrentSearchFieldSort") = value
        End Set
    End Property

    'Contains the current uploaded attachment
    Public Property CurrentUploadedAttachment() As Attachment
        Get
            Return System.Web.HttpContext.Current.Session("CurrentUploadedAttachment")
        End Get
        Set(ByVal value As Attachment)
            System.Web.HttpContext.Current.Session("CurrentUploadedAttachment") = value
        End Set
    End Property
    Public Property CurrentLookupObjects() As Object()
        Get
            ' A missing entry gives Nothing; an entry of another type makes CType throw.
            Return CType(System.Web.HttpContext.Current.Session("CurrentLookupObjects"), Object())
        End Get
        Set(ByVal value As Object())
            System.Web.HttpContext.Current.Session("CurrentLookupObjects") = value
        End Set
    End Property
    Public Property CurrentLookupFieldName() As String
        Get
            Return CType(System.Web.HttpContext.Current.Session("CurrentLookupFieldName"), String)
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session("CurrentLookupFieldName") = value
        End Set
    End Property
    Public Property CurrentlyAuthenticatedByPassthrough() As Boolean
        Get
            Try
                ' A missing entry converts to False, and a value that cannot convert to Boolean
                ' also returns False through the catch.
                Return CType(System.Web.HttpContext.Current.Session("CurrentlyAuthenticatedByPassthrough"), Boolean)
            Catch ex As Exception
                Return False
            End Try
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session("CurrentlyAuthenticatedByPassthrough") = value
        End Set
    End Property
    Public Property ShowTop() As Boolean
        Get
            ' Stored as the strings "yes" and "no"; an unset entry or any other value counts as
            ' shown, so the top navigation is visible by default.
            Select Case System.Web.HttpContext.Current.Session("NavigationShowTop")
                Case "yes" : Return True
                Case "no" : Return False
                Case Else : Return True
            End Select

        End Get
        Set(ByVal value As Boolean)
            If value = False Then
                System.Web.HttpContext.Current.Session("NavigationShowTop") = "no"
            ElseIf value = True Then
                System.Web.HttpContext.Current.Session("NavigationShowTop") = "yes"
            End If
        End Set
    End Property
    Public Property ShowLeft() As Boolean
        Get
            ' Follows the same "yes"/"no" storage and default-to-shown rule as ShowTop, under its
            ' own session key.
            Select Case System.Web.HttpContext.Current.Session("NavigationShowLeft")
                Case "yes" : Return True
                Case "no" : Return False
                Case Else : Return True
            End Select

        End Get
        Set(ByVal value As Boolean)
            If value = False Then
                System.Web.HttpContext.Current.Session("NavigationShowLeft") = "no"
            ElseIf value = True Then
                System.Web.HttpContext.Current.Session("NavigationShowLeft") = "yes"
            End If
        End Set
    End Property

    Public Sub SetTextBoxFocus(ByVal Page As System.Web.UI.Page, ByVal TextBox As System.Web.UI.Control)
        ' Registers the script under the fixed key "Script", so if a startup script with that key
        ' is already registered on the page, this one is not added. The script selects the
        ' control's text and then focuses it, finding the element by the control's UniqueID.
        Page.RegisterStartupScript("Script", "<script language=""javascript"">document.getElementById('" & TextBox.UniqueID & "').select();document.getElementById('" & TextBox.UniqueID & "').focus();</script>")
    End Sub

    Public Function IsRequester(ByVal UserType As TheUserType) As Boolean
        ' Administrator maps to False, while Customer and User map to True. A type not matched
        ' falls out of the Select and the function returns the Boolean default, False.
        Select Case UserType
            Case TheUserType.Administrator
                Return False
            Case TheUserType.Customer
                Return True
            Case TheUserType.User
                Return True
            Case TheUserType.Customer
                Return False
        End Select
    End Function
End Module
