' Represents a folder record in the "folders" table whose values live in named fields of the base
' object, with most properties reading and writing those fields and filling defaults on first
' read. The backslash-separated Path is the key for everything else. Sub-folders, the parent and
' the contained items are loaded by path through FolderManagement and ObjectManagement, then
' cached until a Retrieve argument or an empty cache forces a reload. Path helpers work out names,
' parents, renamed and moved paths as strings only. Saving, creating and deleting go through
' FolderManagement.
Namespace DranoTro.Components
<Serializable()> Public Class Folder
    Inherits ObjectBase

#Region "Constructors"

    ''' <summary>
    ''' Stores the creation time and marks the object as a parent object; path and type keep their
    ''' field defaults until assigned.
    ''' </summary>
    Sub New()
        MyBase.New()
        ObjectTable = "folders"
        Me.FolderDateCreated = Now
        Me.ObjectBaseType = TheObjectBaseType.ParentObject
    End Sub

    ''' <summary>
    ''' Path is assigned first; an empty FolderPath leaves the path field unchanged because the Path
    ''' setter ignores empty strings.
    ''' </summary>
    Public Sub New(ByVal FolderType As TheFolderType, ByVal FolderPath As String)
        Me.Path = FolderPath
        Me.FolderDateCreated = Now
        Me.FolderType = FolderType
        ObjectTable = "folders"
        Me.ObjectBaseType = TheObjectBaseType.ParentObject
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Cache returned by Folders; it starts empty and is replaced only when Folders is read with
    ''' Retrieve set.
    ''' </summary>
    Private varSubFolders As New FolderHierarchyCollection

    <Xml.Serialization.XmlIgnore()> Public ReadOnly Property Folders(Optional ByVal Retrieve As Boolean = False, Optional ByVal LimitScope As Boolean = False) As FolderHierarchyCollection
        Get
            ' With Retrieve, the hierarchy under this path is loaded and the returned folder's
            ' sub-folders are taken; if no folder is found the cache becomes an empty collection.
            If Retrieve = True Then
                Dim RecFolder As Folder = FolderManagement.Folder_GetFolderHierarchy(Me.Path, LimitScope)
                If RecFolder IsNot Nothing Then
                    varSubFolders = RecFolder.Folders
                Else
                    varSubFolders = New FolderHierarchyCollection
                End If
            End If

            Return varSubFolders
        End Get

    End Property

    Private varSubObjects As ObjectBaseCollection
    <Xml.Serialization.XmlIgnore()> Public Property FolderItems() As ObjectBaseCollection
        Get
            ' Items are loaded on first read by querying objects whose Path field equals this
            ' folder's path, and the object type is chosen from FolderType.
            If varSubObjects Is Nothing Then
                Select Case Me.FolderType
                    Case TheFolderType.Asset
                        varSubObjects = ObjectManagement.Objects_RetrieveCollection(TheObjectType.Asset, New Fields.Field("Path", Me.Path))
                    Case TheFolderType.Company
                        varSubObjects = ObjectManagement.Objects_RetrieveCollection(TheObjectType.Company, New Fields.Field("Path", Me.Path))
                    Case TheFolderType.KnowledgeBase
                        varSubObjects = ObjectManagement.Objects_RetrieveCollection(TheObjectType.KnowledgeBase, New Fields.Field("Path", Me.Path))
                    Case TheFolderType.Users
                        varSubObjects = ObjectManagement.Objects_RetrieveCollection(TheObjectType.User, New Fields.Field("Path", Me.Path))
                    Case TheFolderType.Bulletins
                        varSubObjects = ObjectManagement.Objects_RetrieveCollection(TheObjectType.Bulletin, New Fields.Field("Path", Me.Path))
                    Case TheFolderType.Products
                        varSubObjects = ObjectManagement.Objects_RetrieveCollection(TheObjectType.Product, New Fields.Field("Path", Me.Path))
                    Case TheFolderType.FollowUps
                        varSubObjects = ObjectManagement.Objects_RetrieveCollection(TheObjectType.FollowUp, New Fields.Field("Path", Me.Path))
                    ' Every folder type not listed above, including WorkOrders and plain Folder,
                    ' is queried as work orders.
                    Case Else
                        varSubObjects = ObjectManagement.Objects_RetrieveCollection(TheObjectType.WorkOrder, New Fields.Field("Path", Me.Path))
                End Select
            End If

            ' A query that yields Nothing is cached as an empty collection; assigning Nothing
            ' through the setter makes the next read query again.
            If varSubObjects Is Nothing Then
                varSubObjects = New ObjectBaseCollection()
            End If

            Return varSubObjects
        End Get
        Set(ByVal value As ObjectBaseCollection)

            varSubObjects = value

        End Set
    End Property

    Private varParentFolder As Folder
    ''' <summary>
    ''' Without Retrieve this returns the last loaded parent, which is Nothing until a retrieval has
    ''' run; with Retrieve a missing parent becomes a new blank Folder.
    ''' </summary>
    Public ReadOnly Property ParentFolder(Optional ByVal Retrieve As Boolean = False) As Folder
        Get
            If Retrieve = True Then
                Dim RecFolder As Folder = FolderManagement.Folder_Retrieve(Me.GetParentFolderPath)
                If RecFolder IsNot Nothing Then
                    varParentFolder = RecFolder
                Else
                    varParentFolder = New Folder
                End If
            End If

            Return varParentFolder
        End Get
    End Property

    <Xml.Serialization.XmlIgnore()> Public ReadOnly Property FolderName() As String
        Get
            Return Me.GetFolderName()
        End Get
    End Property

    Public Property FolderType() As TheFolderType
        Get
            ' The type is stored as the enum's integer in text, so an empty field is first written
            ' as 0 to give the cast a value.
            If Me.GetFieldByReference("Folder_Type").Field_Value = Nothing Then Me.GetFieldByReference("Folder_Type").Field_Value = 0
            Return CType(Me.GetFieldByReference("Folder_Type").Field_Value, TheFolderType)
        End Get
        Set(ByVal value As TheFolderType)
            Me.GetFieldByReference("Folder_Type").Field_Value = CInt(value).ToString
        End Set
    End Property

    ''' <summary>
    ''' Deserialized copy of the permission field, built on the first read and reused after that.
    ''' </summary>
    Private FolderPermissionEntriesCache As FolderPermissionEntryCollection
    Public Property FolderPermissionEntries() As FolderPermissionEntryCollection
        Get
            ' An empty field is seeded with a serialized empty collection so deserialization
            ' always has input.
            If Me.GetFieldByReference("Folder_PermissionEntries").Field_Value = "" Then
                Me.GetFieldByReference("Folder_PermissionEntries").Field_Value = dtFunctions.GetSerializedClass(New FolderPermissionEntryCollection, GetType(FolderPermissionEntryCollection))
            End If

            If FolderPermissionEntriesCache Is Nothing Then
                FolderPermissionEntriesCache = CType(dtFunctions.GetDeserializedClass(CStr(Me.GetFieldByReference("Folder_PermissionEntries").Field_Value), GetType(FolderPermissionEntryCollection)), FolderPermissionEntryCollection)
            End If
            Return FolderPermissionEntriesCache
        End Get
        Set(ByVal value As FolderPermissionEntryCollection)
            ' Only the stored text is replaced and any cached collection is kept;
            ' FolderPermissionEntryCollection's Add and Clear overloads pass their own instance
            ' back here after each change.
            Me.GetFieldByReference("Folder_PermissionEntries").Field_Value = dtFunctions.GetSerializedClass(value, value.GetType)
        End Set
    End Property

    Public Property FolderDateCreated() As Date
        Get
            If Me.GetFieldByReference("Folder_DateCreated").Field_Value = Nothing Then
                Me.GetFieldByReference("Folder_DateCreated").Field_Value = Now.ToUniversalTime
            End If
            ' Converting through ToShortDateString drops the time of day, so only the date part of
            ' the stored UTC value is returned.
            Return CDate(CDate(Me.GetFieldByReference("Folder_DateCreated").Field_Value).ToShortDateString)
        End Get
        Set(ByVal value As Date)
            ' Values are stored in UTC, matching the fallback the getter writes.
            Me.GetFieldByReference("Folder_DateCreated").Field_Value = value.ToUniversalTime
        End Set
    End Property

    Public Property FolderIsRestricted() As Boolean
        Get
            Return DranoTro.Components.ObjectBase.FormatPropertyValue(Me.GetFieldByReference("Folder_IsRestricted").Field_Value, False)
        End Get
        Set(ByVal value As Boolean)
            Me.GetFieldByReference("Folder_IsRestricted").Field_Value = value.ToString
        End Set
    End Property

    Public Property Path() As String
        Get
            Return CStr(Me.GetFieldByReference("Path").Field_Value)
        End Get
        Set(ByVal value As String)
            ' Empty strings are ignored, so the path cannot be cleared through this property.
            If value <> "" Then
                Me.GetFieldByReference("Path").Field_Value = value
            End If
        End Set
    End Property

#End Region

#Region "Methods"


    ''' <summary>
    ''' Joins every segment except the last, skipping empty ones and prefixing each with a
    ''' backslash: "\Work\Open" splits into "", "Work", "Open" and gives "\Work". A one-segment path
    ''' leaves the result unassigned, and an exception returns an empty string.
    ''' </summary>
    Public Function GetParentFolderPath(ByVal Path As String) As String
        Try
            Dim pathParts() As String = Path.Split("\")
            Dim returnResult As String
            For pathLength As Integer = 0 To pathParts.Length - 2
                If pathParts(pathLength) <> "" Then
                    returnResult &= "\" & pathParts(pathLength)
                End If
            Next
            Return returnResult
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function GetParentFolderPath() As String
        Return GetParentFolderPath(Path)
    End Function

    Public Function GetFolderName() As String
        Return GetFolderName(Path)
    End Function

    ''' <summary>
    ''' One trailing backslash is removed before the last segment is taken, so "\Work\Open\" gives
    ''' "Open"; an empty or Nothing path gives an empty string.
    ''' </summary>
    Public Function GetFolderName(ByVal Path As String) As String
        If Path <> Nothing Then
            Dim NewPath As String

            If Path(Path.Length - 1) = "\" Then
                NewPath = Path.Remove(Path.Length - 1, 1)
            Else
                NewPath = Path
            End If
            Dim PathParts() As String = NewPath.Split("\")
            Return PathParts(PathParts.Length - 1)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Returns the path with its last segment replaced, leaving Path unchanged, and the result
    ''' always starts with a backslash. For "\Work\Open", the empty first segment yields "\", the
    ''' next adds "Work", and the last adds "\" and RenameTo.
    ''' </summary>
    Public Function Rename(ByVal RenameTo As String) As String
        Dim NewPath As String = ""

        Dim PathParts() As String = Me.Path.Split("\")

        For count As Integer = 0 To PathParts.Length - 1
            If count = PathParts.Length - 1 Then 'This is the last item
                If NewPath <> "" Then
                    If NewPath(NewPath.Length - 1) <> "\" Then
                        NewPath &= "\" & RenameTo
                    Else
                        NewPath &= RenameTo
                    End If
                Else
                    NewPath &= "\" & RenameTo
                End If
            Else
                If NewPath <> "" Then
                    If NewPath(NewPath.Length - 1) <> "\" Then
                        NewPath &= "\" & PathParts(count).ToString
                    Else
                        NewPath &= PathParts(count).ToString
                    End If
                Else
                    NewPath &= "\" & PathParts(count).ToString
                End If
            End If

        Next

        Return NewPath


    End Function

    ''' <summary>
    ''' Computes, without changing Path, where this folder would sit under ParentFolderPath.
    ''' "\Archive\" for a folder at "\Work\Open" gives "\Archive\Open", and an empty parent returns
    ''' the current path.
    ''' </summary>
    Public Function Move(ByVal ParentFolderPath As String) As String

        'Remove the last slash if it is present.
        If ParentFolderPath <> Nothing Then
            Dim RevisedPath As String

            If ParentFolderPath(ParentFolderPath.Length - 1) = "\" Then
                RevisedPath = ParentFolderPath.Remove(ParentFolderPath.Length - 1, 1)
            Else
                RevisedPath = ParentFolderPath
            End If

            Return RevisedPath & "\" & Me.GetFolderName
        End If

        Return Me.Path
    End Function

    Public Function GenerateFolderProperties() As FolderProperties
        Try
            Dim _FolderProperties As New FolderProperties
            _FolderProperties.FolderName = Me.GetFolderName
            _FolderProperties.FolderCreated = Me.FolderDateCreated
            _FolderProperties.FolderPath = Me.Path
            ' Only these six types get a label; any other type leaves FolderType unset.
            Select Case Me.FolderType
                Case TheFolderType.WorkOrders : _FolderProperties.FolderType = "Work Orders Folder"
                Case TheFolderType.Folder : _FolderProperties.FolderType = "File Folder"
                Case TheFolderType.Users : _FolderProperties.FolderType = "Users Folder"
                Case TheFolderType.Asset : _FolderProperties.FolderType = "Asset Folder"
                Case TheFolderType.Company : _FolderProperties.FolderType = "Company Folder"
                Case TheFolderType.KnowledgeBase : _FolderProperties.FolderType = "Knowledge Base Folder"
            End Select

            _FolderProperties.FolderWorkOrders = Me.GetFolderSubRecordCount & " Item(s)"

            Return _FolderProperties
        Catch ex As Exception
            ' Any exception, including one from the item count lookup, returns Nothing rather than
            ' a partly filled result.
            Return Nothing
        End Try

    End Function

    Public Function GetFolderSubRecordCount() As Integer
        Return FolderManagement.Folder_GetSubRecordCount(Me)
    End Function

    ''' <summary>
    ''' Compares segments up to the source's length; Count ends at the last matching index and
    ''' pathResult reflects only the last comparison. Source "\A\B" to "\A" gives Count 1, equal to
    ''' the destination's last index, so True. To "\A\B\C" it gives Count 2 against 3 with a
    ''' matching last comparison, so False. Exceptions give False.
    ''' </summary>
    Public Shared Function MoveIsLegal(ByVal SourcePath As String, ByVal DestinationPath As String) As Boolean
        Try
            Dim SourcePathParts() As String = SourcePath.Split("\")
            Dim DestinationPathParts() As String = DestinationPath.Split("\")

            Dim Count As Integer = 0
            Dim pathResult As Boolean = True
            For pathIndex As Integer = 0 To SourcePathParts.Length - 1
                If DestinationPathParts.Length - 1 >= pathIndex Then
                    If SourcePathParts(pathIndex) = DestinationPathParts(pathIndex) Then
                        pathResult = False
                        Count = pathIndex
                    Else
                        pathResult = True
                    End If
                End If
            Next
            If Count = DestinationPathParts.Length - 1 Then
                Return True
            End If
            Return pathResult
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True only for a direct child: cutting the child's last backslash and what follows must leave
    ''' ParentPath, so "\A" is the parent of "\A\B" but not "\A\B\C". Equal paths give False, and a
    ''' child without a backslash makes Remove throw, caught as False.
    ''' </summary>
    Public Shared Function IsSubFolder(ByVal ParentPath As String, ByVal ChildPath As String) As Boolean
        Try
            If ParentPath <> ChildPath Then
                Dim NewParentString As String = ChildPath.Remove(ChildPath.LastIndexOf("\"), ChildPath.Length - ChildPath.LastIndexOf("\"))
                If NewParentString = ParentPath Then
                    Return True
                Else
                    Return False
                End If
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function IsSubFolder(ByVal ChildPath As String) As Boolean
        Return IsSubFolder(Me.Path, ChildPath)
    End Function

    ''' <summary>
    ''' Shadows the base method, so this runs only when called through a Folder reference.
    ''' </summary>
    Public Shadows Function Save() As TheRequestResponse
        Return FolderManagement.Folder_Save(Me)
    End Function

    Public Shadows Function Create() As TheRequestResponse
        Return FolderManagement.Folder_Create(Me)
    End Function

    Public Overrides Function Delete() As TheRequestResponse
        Return FolderManagement.Folder_Delete(Me.Path)
    End Function

    ''' <summary>
    ''' The new folder keeps the default FolderType; Nothing is returned unless creation reports
    ''' TheRequestResponse.True.
    ''' </summary>
    Public Function CreateSubFolder(ByVal FolderName As String) As Folder
        Dim NewFolder As New Folder
        NewFolder.Path = Me.Path & "\" & FolderName
        If FolderManagement.Folder_Create(NewFolder) = TheRequestResponse.True Then
            Return NewFolder
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Returns four values: a fixed "File Folder" label whatever the type, the name, the path and
    ''' the parent path.
    ''' </summary>
    Public Function GenerateCollectionData()
        Dim CollectionArray(3)
        CollectionArray(0) = "File Folder"
        CollectionArray(1) = Me.FolderName
        CollectionArray(2) = Me.Path
        CollectionArray(3) = Me.GetParentFolderPath

        Return CollectionArray
    End Function

#End Region

End Class

End Namespace
