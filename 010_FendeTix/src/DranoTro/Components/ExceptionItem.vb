Namespace DranoTro.Components

    ''' <summary>
    ''' An entry an Archive may carry beside work orders, users and log entries.
    ''' </summary>
    <Serializable()> _
    Public Class ExceptionItem
    End Class

End Namespace
