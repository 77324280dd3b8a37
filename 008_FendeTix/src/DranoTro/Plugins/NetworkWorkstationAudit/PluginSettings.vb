' Holds the persisted enabled flag and the list of network ranges to audit.
Namespace DranoTro.Plugins.NetworkWorkstationAudit

    <Serializable(), System.Xml.Serialization.XmlInclude(GetType(PluginNetwork))> Public Class PluginSettings
        Public PluginEnabled As Boolean
        Public PluginNetworks As PluginNetwork() = {}
    End Class

End Namespace
