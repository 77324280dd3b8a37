' Stores named settings in a list that both reads and writes by name. Any read of a name that is
' missing adds a new entry, so looking a setting up can grow the list.
Namespace DranoTro.Components
''' <summary>
''' Each element is a Setting, and names are compared in lower case.
''' </summary>
<Serializable(), Xml.Serialization.XmlInclude(GetType(Setting))> Public Class SettingsCollection
    Inherits ArrayList

    ''' <summary>
    ''' If the name is missing, the getter stores an empty setting under that name and returns
    ''' Nothing.
    ''' </summary>
    Default Public Overloads Property Item(ByVal SettingName As String) As Object
        Get
            For Each oSetting As Setting In Me
                If oSetting.SettingName.ToLower = SettingName.ToLower Then Return oSetting.SettingValue
            Next
            Dim mySetting As New Setting
            mySetting.SettingName = SettingName
            Me.Add(mySetting)
            Return mySetting.SettingValue
        End Get
        Set(ByVal value As Object)
            ' Updates the first setting with that name, or appends a new one when none exists.
            For Each oSetting As Setting In Me
                If oSetting.SettingName.ToLower = SettingName.ToLower Then
                    oSetting.SettingValue = value
                    Exit Property
                End If
            Next
            Dim mySetting As New Setting
            mySetting.SettingName = SettingName
            mySetting.SettingValue = value
            Me.Add(mySetting)
        End Set
    End Property
    ''' <summary>
    ''' Returns the stored value if the name exists, ignoring DefaultValue; otherwise it saves
    ''' DefaultValue under the name and returns it.
    ''' </summary>
    Default Public Overloads Property Item(ByVal SettingName As String, ByVal DefaultValue As Object) As Object
        Get
            For Each oSetting As Setting In Me
                If oSetting.SettingName.ToLower = SettingName.ToLower Then Return oSetting.SettingValue
            Next
            Dim mySetting As New Setting
            mySetting.SettingName = SettingName
            mySetting.SettingValue = DefaultValue
            Me.Add(mySetting)
            Return mySetting.SettingValue
        End Get
        Set(ByVal value As Object)
            ' The default is not used when writing, which behaves like the single-name setter.
            Item(SettingName) = value
        End Set
    End Property

End Class

''' <summary>
''' A name/value pair whose value is untyped; the XmlInclude list names the types the XML serializer
''' may find stored in SettingValue.
''' </summary>
<Serializable(), Xml.Serialization.XmlInclude(GetType(ObjectBase)), Xml.Serialization.XmlInclude(GetType(ObjectParent)), Xml.Serialization.XmlInclude(GetType(WorkOrder)), Xml.Serialization.XmlInclude(GetType([User])), Xml.Serialization.XmlInclude(GetType(Asset)), Xml.Serialization.XmlInclude(GetType(KnowledgeBaseArticle)), Xml.Serialization.XmlInclude(GetType(Fields.FieldCollection)), Xml.Serialization.XmlInclude(GetType(NotificationCollection)), Xml.Serialization.XmlInclude(GetType(RuleCollection)), Xml.Serialization.XmlInclude(GetType(Folder)), Xml.Serialization.XmlInclude(GetType(Company)), Xml.Serialization.XmlInclude(GetType(ReportQuery))> _
Public Class Setting

    Private varSettingName As String

    Public Property SettingName() As String
        Get
            Return varSettingName
        End Get
        Set(ByVal Value As String)
            varSettingName = Value
        End Set
    End Property
    Private varSettingValue As Object

    Public Property SettingValue() As Object
        Get
            Return varSettingValue
        End Get
        Set(ByVal Value As Object)
            varSettingValue = Value
        End Set
    End Property

End Class
End Namespace
