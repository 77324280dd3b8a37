Namespace DranoTro.Settings
''' <summary>
''' The server's settings under the names the forms shared with the desktop client read.
''' </summary>
Module ModSettings

    Public Property EnableTips() As Boolean
        Get
            Return Session.Server.CurrentSession.Settings_TipOfTheDay
        End Get
        Set(ByVal value As Boolean)
            Session.Server.CurrentSession.Settings_TipOfTheDay = value
        End Set
    End Property

End Module
End Namespace
