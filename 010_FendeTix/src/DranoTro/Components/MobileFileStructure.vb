' Serializable wrapper around a single untyped list, which is Nothing until it is assigned.
Namespace DranoTro.Components
<Serializable()> _
Public Class MobileFileStructure
    Public [Structure] As ArrayList
End Class
End Namespace
