' Plugin class whose enabled state and PluginExpired flag are recomputed from
' RegistrationManagement.RegistrationComplete for the EnterpriseDatabaseConnector product whenever
' PluginEnabled is read or SpecialMethod5 is called. Assigned values are ignored, and Configure,
' Disable and Enable do nothing.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.RegistrationManagement
<Serializable()> _
Public Class PluginEnterpriseDatabaseConnector
    Inherits FendeTix.DranoTro.Components.Plugin
    Const CurrentArchitectureVersion As String = "3.0"
    Const CurrentGUID As String = "86EB542E-C4AD-424f-96A4-6EF9172E651E"


    Public Overrides ReadOnly Property PluginGUID() As String
        Get
            Return CurrentGUID
        End Get
    End Property
    Public Overrides Property PluginEnabled() As Boolean
        Get
            ' Reading this getter also sets PluginExpired. A False result from
            ' RegistrationComplete gives enabled True with PluginExpired False; otherwise enabled
            ' is False and PluginExpired is True.
            If Not RegistrationManagement.RegistrationComplete(RegisteredProduct.EnterpriseDatabaseConnector) Then
                Me.PluginExpired = False
                Return True
            Else
                Me.PluginExpired = True
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' The setter body is empty, so the getter always returns CurrentArchitectureVersion.
    ''' </summary>
    Public Overrides Property PluginArchitectureVersion() As String
        Get
            Return CurrentArchitectureVersion
        End Get
        Set(ByVal value As String)

        End Set
    End Property


    Public Overrides Sub Configure()
    End Sub

    Public Overrides Sub Disable()
    End Sub

    Public Overrides Sub Enable()
    End Sub
    Public Overrides Function SpecialMethod5(ByVal Arguments() As Object) As Object
        ' Runs the same check as PluginEnabled and sets PluginExpired the same way, but the boxed
        ' Boolean it returns has the opposite sense. Arguments is never read.
        If Not Components.RegistrationManagement.RegistrationComplete(Components.RegistrationManagement.RegisteredProduct.EnterpriseDatabaseConnector) Then
            PluginExpired = False
            Return False
        Else
            PluginExpired = True
            Return True
        End If
    End Function
End Class
