Imports FendeTix.DranoTro.Components

Namespace DranoTro.Plugins.Receiver.Accounts

    ''' <summary>
    ''' Root of the settings file (email_receiver_settings.xml). XmlInclude lets the XML serializer
    ''' handle the mail rules held in each account's MailRules list.
    ''' </summary>
    <Serializable(), System.Xml.Serialization.XmlInclude(GetType(Rule))> Public Class PluginReceiveSettings
        Public PluginEnabled As Boolean
        Public PluginEmailAccounts As New List(Of MailServer)
        ''' <summary>Minutes between two checks of the accounts.</summary>
        Public PluginMonitorIntervalRate As Integer = 5
        ''' <summary>"Type|Title|Message|User|Date" entries; a receive error is written to the last one.</summary>
        Public PluginCurrentLogEntries As String() = New String(0) {}
    End Class

End Namespace
