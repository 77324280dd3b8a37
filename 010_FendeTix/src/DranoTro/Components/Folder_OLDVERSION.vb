' In-memory folder tree with serializable fields. Each folder keeps its child folders in Folders
' and the names from the root down to itself in FolderPath. CreateNew builds a child with the
' parent's path plus its own name and links it back through ParentFolder. Delete detaches a folder
' from its parent, while GetFolderPath and GenerateFolderProperties turn the stored data into
' display text.
Namespace DranoTro.Components
<Serializable()> Public Class Folder_OLDVERSION
    Public FolderName As String
    Public Folders As New ArrayList
    Public FolderItems As New ArrayList
    Public FolderType As TheFolderType = TheFolderType.Folder
    Public FolderPermissionEntries As New ArrayList
    Public FolderDateCreated As New DateTime
    Public FolderIsRestricted As Boolean = False
    Public FolderPath As New ArrayList
    ''' <summary>
    ''' XmlSerializer skips this back-reference, because it can't write the parent-child cycle.
    ''' After a tree is read back, ParentFolder is Nothing until it is set again.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public ParentFolder As Folder_OLDVERSION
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
    ''' The path items are copied into this folder's own list, so appending to it later leaves the
    ''' caller's list unchanged.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal Path As ArrayList)
        FolderName = Name
        Dim i As Integer
        For i = 0 To Path.Count - 1
            Me.FolderPath.Add(Path(i))
        Next
    End Sub
    Public Function CreateNew(ByVal Name As String, Optional ByVal FolderType As TheFolderType = TheFolderType.Folder) As Folder_OLDVERSION
        ' Example: a folder with path [Root, Jobs] creating "Archive" gives a child with path
        ' [Root, Jobs, Archive], whose parent is this folder.
        Dim NewFolder As New Folder_OLDVERSION(Name, FolderPath)
        NewFolder.FolderPath.Add(Name)
        NewFolder.FolderType = FolderType
        NewFolder.ParentFolder = Me
        Folders.Add(NewFolder)
        Return NewFolder
    End Function
    ''' <summary>
    ''' Returns True when the folder was removed. Answering No leaves the Select without a Return,
    ''' so the result is False. Without prompts, an exception from the removal, such as a missing
    ''' parent, goes to the caller; on the prompted path it is caught and the result is False.
    ''' </summary>
    Public Function Delete(ByVal ShowPrompts As Boolean) As Boolean
        If ShowPrompts = True Then
            Select Case MessageBox.Show("Are you sure you'd like to delete the selected folder and all of its subfolders and work orders?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    Try
                        ParentFolder.Folders.Remove(Me)
                        Return True
                    Catch ex As Exception
                        Return False
                    End Try
                Case DialogResult.No
            End Select
        Else
            ParentFolder.Folders.Remove(Me)
            Return True
        End If
    End Function
    ''' <summary>
    ''' Puts a backslash before each path name: [Root, Jobs] gives "\Root\Jobs", and an empty path
    ''' gives "".
    ''' </summary>
    Public Function GetFolderPath() As String
        Try
            If Me Is Nothing Then
                Return ""
            Else
                Dim ReturnedValue As String = ""
                Dim Temp As String
                For Each Temp In FolderPath
                    ReturnedValue += "\" & Temp
                Next
                Return ReturnedValue
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function GetContentsCount() As Integer
    End Function
    Public Function GenerateCollectionData()
    End Function
    Public Function GenerateCollectionString() As String
    End Function
    Public Function GenerateFolderProperties() As FolderProperties
        Try
            Dim ReturnedProperties As New FolderProperties
            With ReturnedProperties
                .FolderName = FolderName
                .FolderCreated = FolderDateCreated
                .FolderPath = GetFolderPath()
                ' Folder types not listed here leave the FolderType text unset.
                Select Case FolderType
                    Case TheFolderType.WorkOrders
                        .FolderType = "Work Orders Folder"
                    Case TheFolderType.Folder
                        .FolderType = "File Folder"
                    Case TheFolderType.Users
                        .FolderType = "Users Folder"
                    Case TheFolderType.Asset
                        .FolderType = "Asset Folder"
                    Case TheFolderType.Company
                        .FolderType = "Company Folder"
                    Case TheFolderType.KnowledgeBase
                        .FolderType = "Knowledge Base Folder"
                End Select
                ' The count is followed by the text " Work Order(s)".
                .FolderWorkOrders = GetContentsCount() & " Work Order(s)"
                Return ReturnedProperties
            End With
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function GenerateFolderPermissionEntries(ByVal ObjectType As TheObjectType) As ArrayList
    End Function
    ''' <summary>
    ''' Plain display strings that describe a folder.
    ''' </summary>
    <Serializable()> Public Class FolderProperties_OLDVERSION
        Public FolderName As String
        Public FolderPath As String
        Public FolderType As String
        Public FolderCreated As String
        Public FolderWorkOrders As String
    End Class
End Class
End Namespace
