' Holds the loaded Organization as module-wide state, together with a saved flag, a last-modified
' timestamp and a list of pending modifications. DataSave serializes the collection with
' BinaryFormatter into a sibling file whose name ends in an extra "1", then copies that file over
' the target. DataCreateBackup writes straight to its path. DataLoad reads the binary form through
' a binder that remaps type names, falls back to a text-based deserializer, and then fills in
' upgrade defaults. ChangeNotSaved and ChangeSaved toggle the flag that DataSave also updates.
#Region " Imports "
Imports System.Windows.Forms.VisualStyles
Imports FendeTix.DranoTro.StructureLibrary
Imports System.Data.SqlClient
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.Xml.Serialization
#End Region

Namespace DranoTro.Organization
Module modOrganization

#Region " Definitions "
    Public Const AssemblyDateReleased As String = "07/11/2005"
    Public Const AssemblyGUID As String = "e983477a-17b4-41b9-9032-22ce4ea35de9"
    Public Const AssemblyCompatibleClientGUID As String = "f5a25476-6786-46ff-9480-10a7ab688550"
    Public Const AssemblyKey As String = "ewvzs422xzxz12345"
    Friend Const AssemblyRegistrationKey As String = "198MGHNI27"
    Friend Const AssemblyRegistrationKey2 As String = "778GAM5587"
    Friend Const AssemblyRegistrationKeyExtension1Week As String = "X481288907"
    Friend Const AssemblyRegistrationKeyExtension2Week As String = "X481288914"
    Friend Const AssemblyRegistrationKeyExtension3Week As String = "X481288921"
    Friend Const AssemblyRegistrationKeyExtension8Week As String = "X481288956"

#End Region

#Region " Variables "
    Private var_SaveProcedures As del_SaveProcedures

#Region " Collection Properties "

    '''Contains all significant information required to represent a single instance of this assembly.
    Private xCollection As New FendeTix.DranoTro.Components.Organization
    '''Indiciates whether or not the collection has been previously saved completely as is.
    Private xCollectionSaved As Boolean = True
    '''Contains recent modifications to the collection that are not stored in a temporary xml file.
    Private xCollectionModifications As New ArrayList
    '''Contains the date and time of the last change to the data files.
    Private xCollectionLastModified As Date
    '''Indicates whether or not the application is connected to the central directory.
    Private xIsService As Boolean = True
    '''Indicates whether or not the DataSave subroutine is executing immediately.
    Private xIsSaving As Boolean = False

#End Region

#End Region


    '''Represents the main collection of entities maintained by my DranoTro.
    Public Property Collection() As FendeTix.DranoTro.Components.Organization
        Get
            ' DataSave and DataCreateBackup serialize whatever object this holds at the time they
            ' run, so replacing it changes what the next save writes.
            Return xCollection
        End Get
        Set(ByVal Value As FendeTix.DranoTro.Components.Organization)
            xCollection = Value
        End Set
    End Property

    '''Represents an indicator to indicate whether or not CollectionLastModified was saved.
    Public Property CollectionSaved() As Boolean
        Get
            Return xCollectionSaved
        End Get
        Set(ByVal Value As Boolean)
            xCollectionSaved = Value
        End Set
    End Property

    '''Represents the last time and date the Collection object was modified.
    Public Property CollectionLastModified() As DateTime
        Get
            Return xCollectionLastModified
        End Get
        Set(ByVal Value As DateTime)
            xCollectionLastModified = Value
        End Set
    End Property

    '''Represents a collection of string-based representations of changes not yet saved to the file.  Used for temporary saving.
    Public Property CollectionModifications() As ArrayList
        Get
            Return xCollectionModifications
        End Get
        Set(ByVal Value As ArrayList)
            xCollectionModifications = Value
        End Set
    End Property

    Public Property IsService() As Boolean
        Get
            Return xIsService
        End Get
        Set(ByVal Value As Boolean)
            xIsService = Value
        End Set
    End Property

    ''' <summary>
    ''' DataSave uses this as a re-entrancy guard; while it is True, a further DataSave call writes
    ''' nothing.
    ''' </summary>
    Public Property IsSaving() As Boolean
        Get
            Return xIsSaving
        End Get
        Set(ByVal Value As Boolean)
            xIsSaving = Value
        End Set
    End Property

    '''Creates a backup at the specified path
    Public Sub DataCreateBackup(ByVal Path As String, Optional ByVal CreateAutoBackupAsPrecaution As Boolean = True)
        Try
            Dim mFileStream As FileStream

            Dim BinaryFormatter As New BinaryFormatter()

            BinaryFormatter.AssemblyFormat = Formatters.FormatterAssemblyStyle.Simple

            ' FileMode.Create truncates an existing file. Because the Finally below closes the
            ' stream even when Serialize throws, a failed backup can leave a partial file at Path.
            mFileStream = New FileStream(Path, FileMode.Create, FileAccess.Write)

            Try
                BinaryFormatter.Serialize(mFileStream, Collection)
            Finally
                mFileStream.Close()
            End Try
        Catch ex As Exception
            ' The exception is logged and not rethrown, so callers cannot tell a failed backup
            ' from a good one; the message box appears only when CreateAutoBackupAsPrecaution is
            ' True.
            GenerateSystemLogEntry(ex)

            If CreateAutoBackupAsPrecaution = True Then
                MessageBox.Show("The " & Application.ProductName & " could not write to the specified directory " & Chr(34) & Path & "," & Chr(34) & ".  The following exception was produced:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "An automatic backup copy was created in your automated backups folder.")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Persists between DataSave calls. It is cleared after a successful save, but stays open after
    ''' a failed one and is reused by the next save to the same path.
    ''' </summary>
    Private CurrentFileStream As FileStream

    '''Saves the data to the specified path
    Public Sub DataSave(ByVal Path As String)
        ' Cleared before the guard, so the flag stays False both when the write fails and when
        ' another save is already running.
        CollectionSaved = False
        If Not IsSaving Then
            IsSaving = True

            ' For example, "C:\Data\org.dt" is first written as "C:\Data\org.dt1".
            Dim path2 As String = Path & "1"
            Try
                Dim binaryFormatter As New BinaryFormatter()
                binaryFormatter.AssemblyFormat = Formatters.FormatterAssemblyStyle.Simple

                ' A stream left open by an earlier failed save is kept only if it points at the
                ' same temporary file, compared by full path; otherwise it is closed and a new one
                ' is created.
                If Not CurrentFileStream Is Nothing AndAlso CurrentFileStream.Name <> System.IO.Path.GetFullPath(path2) Then
                    CurrentFileStream.Close()
                    CurrentFileStream = Nothing
                End If
                If CurrentFileStream Is Nothing Then

                    CurrentFileStream = New FileStream(path2, FileMode.Create, FileAccess.Write)

                End If
                CurrentFileStream.Flush()
                CurrentFileStream.Position = 0
                binaryFormatter.Serialize(CurrentFileStream, Collection)
                ' Trims bytes left over from earlier content when a reused stream is shorter this
                ' time. For example, an old 500-byte file rewritten with 400 bytes is cut to 400.
                CurrentFileStream.SetLength(CurrentFileStream.Position)
                CurrentFileStream.Flush()
                CurrentFileStream.Close()
                CurrentFileStream = Nothing

                ' The target file is overwritten only after the temporary file has been fully
                ' written and closed, so a serialization failure leaves the previous target
                ' contents in place.
                If File.Exists(path2) Then
                    File.Copy(path2, Path, True)
                End If
                CollectionSaved = True

            Catch ex As Exception
                GenerateSystemLogEntry(ex)
                MessageBox.Show("The " & Application.ProductName & " could not write to the specified directory " & Chr(34) & path2 & "," & Chr(34) & ".  The following exception was produced:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "An automatic backup copy was created in your automated backups folder.")
            End Try
            ' Reached after both success and a handled failure, so a later DataSave can run again.
            IsSaving = False
        End If
    End Sub

    '''Loads the data from the specified path
    Public Function DataLoad(ByVal Path As String, ByVal IsLoadingBackup As Boolean) As FendeTix.DranoTro.Components.Organization
        Try
            Dim PathToLoad As String
            ' If the file is missing, a backup load warns and returns GenerateOrganization(). A
            ' normal load tries "Sample Information.dt" in the startup folder before doing the
            ' same.
            If File.Exists(Path) Then
                PathToLoad = Path
            Else
                If IsLoadingBackup = True Then
                    MessageBox.Show("Unable to load the specified backup data file.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return GenerateOrganization()
                ElseIf IsLoadingBackup = False Then
                    If File.Exists(Application.StartupPath & "\Sample Information.dt") Then
                        PathToLoad = Application.StartupPath & "\Sample Information.dt"
                    Else
                        Return GenerateOrganization()
                    End If
                End If
            End If

            Dim mFileStreamIn As FileStream
            Dim returnValue As FendeTix.DranoTro.Components.Organization
            Dim StreamIn As StreamReader

            Try
                Try
                    mFileStreamIn = New FileStream(PathToLoad, FileMode.Open)

                    Dim BinaryFormatter As New BinaryFormatter()

                    BinaryFormatter.AssemblyFormat = Formatters.FormatterAssemblyStyle.Simple
                    ' Type names read from the stream are remapped by
                    ' VersionConfigToNamespaceAssemblyObjectBinder before they are resolved.
                    BinaryFormatter.Binder = New VersionConfigToNamespaceAssemblyObjectBinder
                    returnValue = BinaryFormatter.Deserialize(mFileStreamIn)
                Catch ex As Exception
                    Dim stringContainer As String
                    If Not mFileStreamIn Is Nothing Then
                        mFileStreamIn.Close()
                    End If

                    ' When binary deserialization fails, the same file is reread as text and
                    ' handed to GetDeserializedClass with the Organization type.
                    StreamIn = New StreamReader(PathToLoad)
                    stringContainer = StreamIn.ReadToEnd()


                    returnValue = GetDeserializedClass(stringContainer, GetType(FendeTix.DranoTro.Components.Organization))
                End Try
            Catch ex As Exception
                ' Failures in the fallback are logged, and returnValue stays Nothing, which leads
                ' to the error message below.
                GenerateSystemLogEntry(ex)
            End Try
            If Not StreamIn Is Nothing Then
                StreamIn.Close()
            End If
            If Not mFileStreamIn Is Nothing Then
                mFileStreamIn.Close()
            End If

            If Not returnValue Is Nothing Then

                ' An empty version marks data that has not been through PerformSecondaryUpgrade,
                ' which sets a non-empty version so the upgrade runs only once per file.
                If returnValue.Settings_CurrentVersion = "" Then
                    PerformSecondaryUpgrade(returnValue)
                End If

                If returnValue.Settings_ClosureStatus = "" Then
                    returnValue.Settings_ClosureStatus = "Completed"
                End If

                Return returnValue
            Else

                MessageBox.Show("A severe error occurred while attempting to retrieve the data file.  You may have to restore from an automatic backup.  These are located in your My Documents\My DranoTro Backups folder.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return GenerateOrganization()
            End If
        Catch ex As Exception
            ' Any other exception in the load path also yields GenerateOrganization() instead of
            ' propagating.
            Return GenerateOrganization()
        End Try
    End Function

    Public Sub PerformSecondaryUpgrade(ByVal Collection As FendeTix.DranoTro.Components.Organization)
        ' Each failing statement is skipped, so a Nothing Departments or Locations list still lets
        ' the version be set at the end.
        On Error Resume Next
        Collection.Settings_StartupSecurity = False
        Collection.Settings_LockServer = False
        Dim DoDepartmentConversion As Boolean = False
        Dim DoLocationConversion As Boolean = False

        If Collection.Departments.Count = 0 Then DoDepartmentConversion = True
        If Collection.Locations.Count = 0 Then DoLocationConversion = True

        Collection.Settings_CurrentVersion = "2005"
    End Sub

    '''Adds an item to the specified ArrayList
    Public Sub AddItemToList(ByVal Item As Object, ByVal List As ArrayList)
        ' Item is compared as an Object; empty strings, and Nothing, which VB treats as equal to
        ' "", are ignored. Contains uses Equals, so duplicates are not added twice.
        If Not Item = "" Then
            If Not List.Contains(Item) Then List.Add(Item)
        End If
    End Sub

    Public Function GenerateOrganization() As FendeTix.DranoTro.Components.Organization
        Dim ReturnValue As FendeTix.DranoTro.Components.Organization

        Return ReturnValue
    End Function

    '''Sets the Collection as saved.
    Public Sub ChangeSaved()
        xCollectionSaved = True
    End Sub

    '''Sets the Collection as not saved.
    Public Sub ChangeNotSaved()
        ' Only this method stamps the modification time; ChangeSaved leaves it unchanged.
        xCollectionSaved = False
        xCollectionLastModified = Now
    End Sub

    Private xRecycleBin As FendeTix.DranoTro.Components.Folder

#Region " Delegates "
    Private Delegate Sub del_SaveProcedures(ByVal strCollection As String)
#End Region


End Module

''' <summary>
''' Rewrites every serialized type name into the fixed namespace prefix "Namespace.Assembly.Object"
''' while keeping the assembly name from the stream.
''' </summary>
Public Class VersionConfigToNamespaceAssemblyObjectBinder
    Inherits SerializationBinder

    Public Sub New()

    End Sub

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As System.Type
        ' The text from the last dot onward is kept, including the dot. For example,
        ' "Old.Ns.Widget" becomes "Namespace.Assembly.Object.Widget". A name with no dot makes
        ' LastIndexOf return -1, and Substring then throws.
        typeName = "Namespace.Assembly.Object" & typeName.Substring(typeName.LastIndexOf("."), typeName.Length - typeName.LastIndexOf("."))
        ' Type.GetType returns Nothing when the combined name cannot be resolved.
        Return Type.GetType(String.Format("{0}, {1}", typeName, assemblyName))
    End Function
End Class

End Namespace
