' Serves as the base for plug-ins. It stores the name, version, path, enabled and expired flags,
' and the server port and credentials, and exposes overridable hooks that do nothing here.
' Subclasses override Configure, Enable, Disable and the five SpecialMethod entry points, whose
' base versions return Nothing. Assigning PluginEnabled is what drives Enable or Disable, and
' InitializePlugin routes through SpecialMethod5.
Namespace DranoTro.Components
Public Class Plugin

#Region " Public Shared Properties "

    Dim varPluginName As String
    Dim varPluginEnabled As Boolean
    ''' <summary>
    ''' The default port of 1988 applies until PluginServerPort is set.
    ''' </summary>
    Dim varPluginServerPort As Integer = 1988
    Dim varPluginServerUsername As String
    Dim varPluginServerPassword As String
    Dim varPluginPath As String
    Dim varPluginVersion As String
    Dim varPluginHashSettings As Hashtable = New Hashtable

    Public Property PluginPath() As String
        Get
            Return Me.varPluginPath
        End Get
        Set(ByVal value As String)
            Me.varPluginPath = value
        End Set
    End Property

    Dim varPluginArchitectureVersion As String = "1.0"

    Public Overridable Property PluginArchitectureVersion() As String
        Get
            Return varPluginArchitectureVersion
        End Get
        Set(ByVal value As String)
            varPluginArchitectureVersion = value
        End Set
    End Property

    Public Property PluginName() As String
        Get
            Return varPluginName
        End Get
        Set(ByVal value As String)
            varPluginName = value
        End Set
    End Property

    Public Property PluginVersion() As String
        Get
            Return varPluginVersion
        End Get
        Set(ByVal value As String)
            varPluginVersion = value
        End Set
    End Property

    Public Overridable Property PluginEnabled() As Boolean
        Get
            Return varPluginEnabled
        End Get
        Set(ByVal value As Boolean)

            Dim Enabled As Boolean = True

            ' The field is updated before the hook runs, so Enable or Disable already sees the new
            ' value. Every assignment fires a hook, even when the value does not change; because
            ' Enabled is always True, the ElseIf catches each True.
            Me.varPluginEnabled = value

            If value = False Then
                Me.Disable()
            ElseIf value = Enabled Then
                Me.Enable()
            End If

        End Set
    End Property

    Public Property PluginServerPort() As Integer
        Get
            Return varPluginServerPort
        End Get
        Set(ByVal value As Integer)
            Me.varPluginServerPort = value
        End Set
    End Property

    Public Property PluginServerUsername() As String
        Get
            Return Me.varPluginServerUsername
        End Get
        Set(ByVal value As String)
            Me.varPluginServerUsername = value
        End Set
    End Property

    Public Property PluginServerPassword() As String
        Get
            Return Me.varPluginServerPassword
        End Get
        Set(ByVal value As String)
            Me.varPluginServerPassword = value
        End Set
    End Property

    Dim varPluginGUID As String

    ''' <summary>
    ''' The backing field is never assigned in this class, so the base getter returns Nothing; a
    ''' subclass must override this property to supply an identifier.
    ''' </summary>
    Public Overridable ReadOnly Property PluginGUID() As String
        Get
            Return varPluginGUID
        End Get
    End Property

    ''' <summary>
    ''' This starts as True, so a new plug-in counts as expired until something sets it to False.
    ''' </summary>
    Dim varPluginExpired As Boolean = True

    Public Property PluginExpired() As Boolean
        Get
            Return varPluginExpired
        End Get
        Set(ByVal value As Boolean)
            varPluginExpired = value
        End Set
    End Property

    Public Overridable Sub Configure()

    End Sub

    Public Overridable Sub Disable()

    End Sub

    Public Overridable Sub Enable()

    End Sub

    ''' <summary>Reads the plug-in's state again (SpecialMethod5, as loading does), e.g. after it is registered.</summary>
    Public Sub InitializePlugin()
        ' This passes Nothing rather than an array, so a SpecialMethod5 override must accept a
        ' null argument list.
        SpecialMethod5(Nothing)
    End Sub

    ''' <summary>
    ''' With no Return statement, the base function yields Nothing, and so do the other four.
    ''' </summary>
    Public Overridable Function SpecialMethod1(ByVal Arguments As Object()) As Object

    End Function

    Public Overridable Function SpecialMethod2(ByVal Arguments As Object()) As Object

    End Function

    Public Overridable Function SpecialMethod3(ByVal Arguments As Object()) As Object

    End Function

    Public Overridable Function SpecialMethod4(ByVal Arguments As Object()) As Object

    End Function

    Public Overridable Function SpecialMethod5(ByVal Arguments As Object()) As Object

    End Function

#End Region

End Class
End Namespace
