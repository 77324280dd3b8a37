' Holds the database connection and service-restart settings, and moves them between memory and
' one XML file in the startup folder. SaveConfiguration writes the current instance with
' XmlSerializer. The shared LoadConfiguration reads the file back into a new instance, or returns
' Nothing. The password crosses that boundary only in encrypted form: the serializer skips
' DatabasePassword, while StoredDatabasePassword carries the raw field under the DatabasePassword
' element. After loading, an Access database name that is not a usable path is tried again
' relative to the startup folder.
Imports System.IO

Imports System.Threading
Imports System.Xml.Serialization

Namespace DranoTro.Components.Data
    <Serializable()> _
    Public Class DatabaseConfigurationSettings

#Region " Enumerations "
        Public Enum AuthenticationType
            WindowsAuthentication
            DatabaseAuthentication
        End Enum
        ''' <summary>
        ''' No member of this class reads or sets this enum; the dialogs switch on
        ''' DatabaseManagement.CreationStatus, which is a separate type.
        ''' </summary>
        Public Enum CreationStatus
            Creating
            Complete
            DatabaseExists
            [Error]
        End Enum
#End Region

#Region " Public Shared Properties "
        ''' <summary>
        ''' Built on each call from Application.StartupPath, so the file sits beside the executable
        ''' and every user of that installation shares it; being Shared and read-only, it is not
        ''' written into the XML.
        ''' </summary>
        Public Shared ReadOnly Property ConfigurationPath() As String
            Get
                Return Application.StartupPath & "\Database Configuration Settings.xml"
            End Get
        End Property
#End Region

#Region " Public Properties "

        Private varCurrentThread As Thread
        ''' <summary>
        ''' XmlSerializer builds an instance through New, so these initializers run first and any
        ''' element missing from the file keeps the value given here; for example, a file without
        ''' ServiceAutoRestartMax loads as 3.
        ''' </summary>
        Private varDatabaseAuthenticationType As AuthenticationType = AuthenticationType.WindowsAuthentication
        Private varDatabaseUsername As String = "Admin"
        Private varDatabasePassword As String = ""
        Private varDatabaseServer As String
        Private varDatabasePath As String

        Private varDatabaseName As String = "dranotro"
        Private varDatabaseDataReaderAlgorithm As Boolean = True
        Private varDatabaseProvider As DbProvider = DbProvider.OLEDB
        Private varDatabaseType As DbType = DbType.Access

        ''' <summary>
        ''' These are plain stored values with no range check or link between them, so a count above
        ''' the maximum is accepted as is.
        ''' </summary>
        Private varServiceAutoRestart As Boolean = True
        Private varServiceAutoRestartMax As Integer = 3
        Private varServiceAutoRestartCount As Integer = 0

        Public Property DatabaseDataReaderAlgorithm() As Boolean
            Get
                Return varDatabaseDataReaderAlgorithm
            End Get
            Set(ByVal Value As Boolean)
                varDatabaseDataReaderAlgorithm = Value
            End Set
        End Property

        Public Property DatabaseAuthenticationType() As AuthenticationType
            Get
                Return varDatabaseAuthenticationType
            End Get
            Set(ByVal Value As AuthenticationType)
                varDatabaseAuthenticationType = Value
            End Set
        End Property

        Public Property DatabaseUsername() As String
            Get
                Return varDatabaseUsername
            End Get
            Set(ByVal Value As String)
                varDatabaseUsername = Value
            End Set
        End Property

        ''' <summary>
        ''' The field holds only the encrypted form. The property decrypts on every get and encrypts
        ''' on every set; the file keeps the encrypted form through StoredDatabasePassword.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DatabasePassword() As String
            Get
                Return Encryption.Decrypt(varDatabasePassword, "ENCRYPTION_KEY_PLACEHOLDER")
            End Get
            Set(ByVal Value As String)
                varDatabasePassword = Encryption.Encrypt(Value, "ENCRYPTION_KEY_PLACEHOLDER")
            End Set
        End Property

        ''' <summary>
        ''' When reading, XmlSerializer sets this property, not DatabasePassword, so the encrypted
        ''' text from the file goes into the field unchanged; a caller setting it directly must pass
        ''' text that is already encrypted.
        ''' </summary>
        <XmlElement("DatabasePassword")> _
        Public Property StoredDatabasePassword() As String
            Get
                Return varDatabasePassword
            End Get
            Set(ByVal Value As String)
                varDatabasePassword = Value
            End Set
        End Property

        Public Property DatabaseServer() As String
            Get
                Return varDatabaseServer
            End Get
            Set(ByVal Value As String)
                varDatabaseServer = Value
            End Set
        End Property

        Public Property DatabaseType() As DbType
            Get
                Return varDatabaseType
            End Get
            Set(ByVal Value As DbType)
                varDatabaseType = Value
            End Set
        End Property

        Public Property DatabaseProvider() As DbProvider
            Get
                Return varDatabaseProvider
            End Get
            Set(ByVal Value As DbProvider)
                varDatabaseProvider = Value
            End Set
        End Property

        Public Property DatabaseName() As String
            Get
                Return varDatabaseName
            End Get
            Set(ByVal Value As String)
                varDatabaseName = Value
            End Set
        End Property

        Public Property ServiceAutoRestart() As Boolean
            Get
                Return varServiceAutoRestart
            End Get
            Set(ByVal Value As Boolean)
                varServiceAutoRestart = Value
            End Set
        End Property

        Public Property ServiceAutoRestartMax() As Integer
            Get
                Return varServiceAutoRestartMax
            End Get
            Set(ByVal Value As Integer)
                varServiceAutoRestartMax = Value
            End Set
        End Property

        Public Property ServiceAutoRestartCount() As Integer
            Get
                Return varServiceAutoRestartCount
            End Get
            Set(ByVal Value As Integer)
                varServiceAutoRestartCount = Value
            End Set
        End Property

#End Region

#Region " Public Functions "

#Region " SaveConfiguration: Saves the current configuration to an XML file... "
        ''' <summary>
        ''' Saves the current configuration to an XML file
        ''' </summary>
        ''' <returns>True if successful, false otherwise</returns>
        Public Function SaveConfiguration() As Boolean
            ' Stays False unless serialization finishes, so any failure, from opening the file to
            ' writing it, is reported only through the return value and the exception is
            ' swallowed.
            Dim varResponse As Boolean = False
            Try
                ' False overwrites any existing file instead of appending; if the file cannot be
                ' opened, for example without write access to the startup folder, the outer Catch
                ' is reached and False is returned.
                Dim dbFile As New StreamWriter(ConfigurationPath, False, System.Text.Encoding.UTF8)
                Try
                    Dim dbWriter As New XmlSerializer(Me.GetType)
                    dbWriter.Serialize(dbFile, Me)
                    dbFile.Close()
                    varResponse = True

                Catch ex As Exception

                Finally
                    ' Runs on both paths so the file handle is released even when Serialize
                    ' throws; closing an already closed StreamWriter has no effect.
                    dbFile.Close()
                End Try
            Catch ex As Exception
            End Try
            Return varResponse
        End Function
#End Region

#Region " LoadCurrentDefinition: Loads the definition from an XML file... "
        ''' <summary>
        ''' Loads the configuration from an XML file
        ''' </summary>
        ''' <returns>The loaded settings, or Nothing if they could not be loaded</returns>
        Public Shared Function LoadConfiguration() As DatabaseConfigurationSettings
            ' Stays Nothing when the file is absent or cannot be read or parsed, because the
            ' assignment happens only after Deserialize succeeds; callers must check for Nothing.
            Dim varResponse As DatabaseConfigurationSettings = Nothing
            Try
                If File.Exists(ConfigurationPath) = True Then
                    Dim dbFile As New StreamReader(ConfigurationPath, System.Text.Encoding.UTF8)
                    Try
                        ' The DatabasePassword element is read into StoredDatabasePassword, so the
                        ' password stays encrypted in memory until the DatabasePassword property
                        ' is read.
                        Dim dbReader As New XmlSerializer(GetType(DatabaseConfigurationSettings))
                        varResponse = DirectCast(dbReader.Deserialize(dbFile), DatabaseConfigurationSettings)
                        dbFile.Close()
                    Catch ex As Exception
                    Finally
                        dbFile.Close()
                    End Try
                End If
            Catch ex As Exception
            Finally
                ' Runs after any load attempt. For Access, a DatabaseName that does not resolve as
                ' a path is retried relative to the startup folder. For example, "dranotro"
                ' becomes StartupPath & "\dranotro", but only if that file exists; otherwise the
                ' name is left unchanged.
                If varResponse IsNot Nothing AndAlso varResponse.DatabaseType = DbType.Access AndAlso File.Exists(varResponse.DatabaseName) = False Then
                    'The database name is saved within the configuration... get the path and check if the database is local
                    Dim varDatabaseName As String = Application.StartupPath & "\" & varResponse.DatabaseName
                    ' The resolved path is set only on the returned object; the file keeps the
                    ' short name until SaveConfiguration is called on it.
                    If File.Exists(varDatabaseName) Then varResponse.DatabaseName = varDatabaseName
                End If
            End Try

            Return varResponse
        End Function
#End Region

#End Region

        ''' <summary>
        ''' XmlSerializer needs this public parameterless constructor to create the instance that
        ''' LoadConfiguration fills.
        ''' </summary>
        Public Sub New()

        End Sub
    End Class
End Namespace
