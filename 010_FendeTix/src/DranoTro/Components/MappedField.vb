' Pairs a field name with a text value and keeps such pairs in a CollectionBase list that can be
' searched by name without regard to case.
Namespace DranoTro.Components
<Serializable()> Public Class MappedField

    Public MappedFieldName As String = ""
    Public MappedFieldValue As String = ""

    Public Sub New(ByVal MappedFieldName As String, ByVal MappedFieldValue As String)
        Me.MappedFieldName = MappedFieldName
        Me.MappedFieldValue = MappedFieldValue
    End Sub

    
End Class

<Serializable()> Public Class MappedFieldCollection
    Inherits CollectionBase

    ''' <summary>
    ''' Scans in insertion order and returns the first pair whose lowercased name matches, or
    ''' Nothing if none does. Duplicate names can be added, so any later duplicates are unreachable
    ''' through this lookup.
    ''' </summary>
    Public Function MappedFields(ByVal Name As String) As MappedField

        For Each cMappedField As MappedField In MyBase.List

            If cMappedField.MappedFieldName.ToLower = Name.ToLower Then
                Return cMappedField
            End If

        Next

        Return Nothing

    End Function

    Public Sub New()

    End Sub

    ''' <summary>
    ''' MappedField does not override Equals, so IndexOf and Contains match only the same instance,
    ''' not another pair with an equal name and value.
    ''' </summary>
    Public Function IndexOf(ByVal MappedField As MappedField) As Integer

        Return List.IndexOf(MappedField)

    End Function

    Public Function Contains(ByVal MappedField As MappedField) As Boolean

        Return List.Contains(MappedField)

    End Function

    Public Function Add(ByVal MappedField As MappedField) As Integer
        Return List.Add(MappedField)
    End Function

    Public Function Add(ByVal MappedFieldName As String, ByVal MappedFieldValue As String) As Integer
        Return List.Add(New MappedField(MappedFieldName, MappedFieldValue))
    End Function

End Class
End Namespace
