' Holds application-wide shared references to two service proxies and the current user, so every
' caller reads the same instances. Service and CurrentUser return whatever was last assigned.
' DraderelService creates its Service on first read and keeps it.
Imports FendeTix.DranoTro.Components.Services.Server
Imports FendeTix.DranoTro.Components.Services.Central
Namespace DranoTro.Components.WebServicesLayer
Public Class Services
    Private Shared varService As ServerComponentService
    Private Shared varDraderelService As Service
    Private Shared varCurrentUser As User

    Public Shared Property Service() As ServerComponentService
        Get
            Return varService
        End Get
        Set(ByVal value As ServerComponentService)
            varService = value
        End Set
    End Property

    ''' <summary>
    ''' The setter is empty, so assignments are discarded and callers always get the lazily created
    ''' instance.
    ''' </summary>
    Public Shared Property DraderelService() As Service
        Get
            If varDraderelService Is Nothing Then
                varDraderelService = New Service
            End If
            Return varDraderelService
        End Get
        Set(ByVal value As Service)
        End Set
    End Property

    Public Shared Property CurrentUser() As User
        Get
            Return varCurrentUser
        End Get
        Set(ByVal value As User)
            varCurrentUser = value
        End Set
    End Property
End Class
End Namespace
