' Keeps one shared SettingsCollection that is loaded lazily on first access to Settings and
' written back on request. Where it is stored depends on CurrentDataMode. In Database mode it is
' serialized, URL-encoded and placed in the Session's application_settings field, which
' SessionManagement.Session_Save persists. Otherwise the serialized text goes to the per-user VB
' registry area under the product name. Settings_Clear drops the cached copy so that the next read
' loads again.
Option Strict On

Imports System.Windows.Forms
Imports System.Web

Imports FendeTix.DranoTro.Components.Data

Namespace DranoTro.Components

Public Class SettingsManagement
    Inherits DataManagement

#Region " Settings "

    Private Shared varSettings As SettingsCollection
    Private Shared varSettingsSaveThread As System.Threading.Thread
    Private Shared varIsSaving As Boolean = False

    ''' <summary>
    ''' Loads at most once until Settings_Clear resets the cache. Settings_Load never returns
    ''' Nothing, so later reads reuse the same instance, and edits made to that instance are what
    ''' Settings_SaveNow writes.
    ''' </summary>
    Public Shared ReadOnly Property Settings() As SettingsCollection
        Get

            If varSettings Is Nothing Then 'only if the object hasn't yet been loaded, do we need to load it
                varSettings = Settings_Load()
            End If

            Return varSettings

        End Get
    End Property

    ''' <summary>
    ''' Every path starts from, or falls back to, a new default SettingsCollection. A missing,
    ''' undecodable or undeserializable stored value therefore yields default settings rather than
    ''' an error.
    ''' </summary>
    Public Shared Function Settings_Load() As SettingsCollection

        Dim ASettingsCollection As New SettingsCollection

        Try

            'read the settings file from where it should be; the user profile section
            If CurrentDataMode = TheDataMode.Database Then
                Dim SettingsCollection As SettingsCollection = CType(dtFunctions.GetDeserializedClass(HttpUtility.UrlDecode(CStr(Session.GetFieldByReference("application_settings").Field_Value)), GetType(SettingsCollection)), SettingsCollection)
                If SettingsCollection Is Nothing = True Then
                    'return default settings if they could not be found
                    Exit Try
                Else
                    ASettingsCollection = SettingsCollection
                End If

            Else

                Try
                    Dim x As String = GetSetting(Application.ProductName, "Settings", "Settings")
                    If x <> Nothing Then
                        ASettingsCollection = CType(dtFunctions.GetDeserializedClass(x, GetType(SettingsCollection)), SettingsCollection)
                    Else
                        ASettingsCollection = New SettingsCollection
                    End If
                Catch ex As Exception
                Finally
                    If ASettingsCollection Is Nothing Then
                        ASettingsCollection = New SettingsCollection
                    End If
                End Try
            End If

        Catch ex As Exception
            'settings should default here since the setting file could not be located or read for whatever reason
        End Try

        Return ASettingsCollection

    End Function

    ''' <summary>
    ''' In Database mode this writes the cached settings into the session field, saves the whole
    ''' session and exits without touching the registry. In any other mode only the registry copy is
    ''' written. Nothing is saved when the settings were never loaded, and errors from the registry
    ''' write are swallowed.
    ''' </summary>
    Public Shared Sub Settings_SaveNow()

        Try

            Dim x As TheDataMode = CurrentDataMode
            Select Case x
                Case TheDataMode.Database

                    If Not varSettings Is Nothing Then
                        Session.GetFieldByReference("application_settings").Field_Value = HttpUtility.UrlEncode(dtFunctions.GetSerializedClass(varSettings, varSettings.GetType))
                        SessionManagement.Session_Save(Session)
                    End If
                    Exit Sub

            End Select

            Try

                If Not varSettings Is Nothing Then
                    Dim ASettingsText As String = dtFunctions.GetSerializedClass(varSettings, varSettings.GetType)
                    'convert the settings file into xml data to save locally
                    If ASettingsText <> Nothing Then
                        SaveSetting(Application.ProductName, "Settings", "Settings", ASettingsText)
                    End If
                End If

            Catch ex As Exception

            End Try

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Only discards the in-memory copy and leaves the stored settings untouched. The next Settings
    ''' access reloads them.
    ''' </summary>
    Public Shared Sub Settings_Clear()
        varSettings = Nothing
    End Sub

#End Region

End Class

End Namespace
