' Keeps named fields in an ArrayList and looks them up by reference name with a linear scan. A
' string-key lookup that misses adds a new field with an empty value, so reading through the
' string indexer can grow the collection. ConvertToArray copies out the fields whose values are
' simple scalars, leaving out the "Identifier" field unless the caller asks for it.
Imports FendeTix.DranoTro.Components

Namespace DranoTro.Components.Fields
'''Represents a collection of database fields, each associated with a definition and a value. 
<Serializable(), Xml.Serialization.XmlInclude(GetType(Field))> _
Public Class FieldCollection
Inherits ArrayList

    Public Sub New()

    End Sub

    '''Returns the field with the specified identifier, adding an empty one if none exists.
    Public Function Field_GetByReference(ByVal FieldReferenceName As String) As Field
        For Each CurrentField As Field In Me
            If CurrentField.Field_ReferenceName = FieldReferenceName Then
                Return CurrentField
            End If
        Next

        Dim NewField As New Field(FieldReferenceName, "")
        Add(NewField)
        Return NewField
    End Function

    ''' <summary>
    ''' Delegates to Field_GetByReference, so it never returns Nothing and may add a field as a side
    ''' effect.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal FieldReferenceName As String) As Field
        Get
            Return Field_GetByReference(FieldReferenceName)
        End Get
    End Property

    ''' <summary>
    ''' Reads the stored element through ArrayList; an index outside 0 to Count - 1 throws there.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Field
        Get
            Return MyBase.Item(Index)
        End Get
    End Property

    ''' <summary>
    ''' Neither Add overload checks for an existing field of the same name; both return the new
    ''' element's index from ArrayList.Add.
    ''' </summary>
    Public Overloads Function Add(ByVal FieldReferenceName As String, ByVal FieldValue As Object) As Integer
        Dim NewField As New Field(FieldReferenceName, FieldValue)
        Return Add(NewField)
    End Function

    Public Overloads Function Add(ByVal FieldReferenceName As String, ByVal FieldValue As Object, ByVal FieldDefinition As FieldDefinition) As Integer
        Dim NewField As New Field(FieldReferenceName, FieldValue, FieldDefinition)
        Return Add(NewField)
    End Function

    '''Returns the fields holding simple values as an array.
    Public Function ConvertToArray(Optional ByVal ConvertIdentifierField As Boolean = False) As Field()
        Dim ReturnArray() As Field = New Field() {}
        Dim Counter As Integer
        Dim CurrentField As Field
        Dim Index As Integer

        Try
            Counter = 0
            For Index = 0 To Count - 1
                CurrentField = Me(Index)
                ' A value of Nothing fails every TypeOf test, so such fields and those holding
                ' other types, such as nested objects, are skipped here.
                If Not CurrentField Is Nothing AndAlso (TypeOf CurrentField.Field_Value Is String Or TypeOf CurrentField.Field_Value Is Integer Or TypeOf CurrentField.Field_Value Is Double Or TypeOf CurrentField.Field_Value Is Boolean Or TypeOf CurrentField.Field_Value Is DateTime) Then
                    Try
                        If Not IsNothing(CurrentField.Field_Value) Then
                            If ConvertIdentifierField = False Then
                                Select Case CurrentField.Field_ReferenceName
                                    Case "Identifier"
                                    Case Else
                                        ' The array grows by one slot per kept field; with no kept
                                        ' fields the empty array from the declaration is returned,
                                        ' not Nothing.
                                        ReDim Preserve ReturnArray(Counter)
                                        ReturnArray(Counter) = Me(Index)
                                        Counter += 1
                                End Select
                            Else
                                ReDim Preserve ReturnArray(Counter)
                                ReturnArray(Counter) = Me(Index)
                                Counter += 1
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Next

            Return ReturnArray
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
End Namespace
