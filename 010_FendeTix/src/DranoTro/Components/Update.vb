Namespace DranoTro.Components

    ''' <summary>
    ''' The update list that Central's Products_getUpdateInfo returns as XML and frmUpdate shows.
    ''' </summary>
    <Serializable(), Xml.Serialization.XmlInclude(GetType(UpdateItem))> _
    Public Class Update
        Public Update_Items As New ArrayList
    End Class

    ''' <summary>
    ''' One downloadable update of the list.
    ''' </summary>
    <Serializable()> _
    Public Class UpdateItem
        Public Update_Title As String
        Public Update_DownloadURL As String
    End Class

End Namespace
