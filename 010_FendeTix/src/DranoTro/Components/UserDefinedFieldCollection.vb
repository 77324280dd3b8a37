' Typed collection of UserDefinedField objects over ObjectBaseCollection. It supports lookup by
' index or by reference name, and a helper joins the string field values into one space-separated
' criteria string. Looking up a missing name through the string indexer adds a new field with a
' Nothing value, so a read can grow the collection.
Namespace DranoTro.Components
<Serializable()> Public Class UserDefinedFieldCollection
    Inherits ObjectBaseCollection

    Public Function Add(ByVal FieldReferenceName As String, ByVal FieldValue As String) As Integer

        Dim Field As UserDefinedField = New UserDefinedField(FieldReferenceName, FieldValue)
        Return MyBase.Add(Field)

    End Function

    Public Function Add(ByVal UserDefinedField As UserDefinedField) As Integer

        Return MyBase.Add(UserDefinedField)

    End Function

    Public Function GenerateCriteriaString() As String

        Try
            Dim s As String

            ' Each String value is appended with a trailing space, so values "a" and "b" give "a b
            ' ". Non-string values are skipped, and an empty collection returns Nothing rather
            ' than an empty string.
            For Each udf As UserDefinedField In Me
                Try
                    If TypeOf (udf.FieldValue) Is String Then
                        s = s & udf.FieldValue & " "
                    End If
                Catch ex As Exception
                End Try
            Next

            Return s

        Catch ex As Exception
            Return ""
        End Try


    End Function

    Default Public Overloads Property Item(ByVal Index As Integer) As UserDefinedField
        Get
            Return CType(Me(Index, GetType(UserDefinedField)), UserDefinedField)
        End Get
        Set(ByVal Value As UserDefinedField)
            MyBase.Item(Index) = Value
        End Set
    End Property


    Default Public Overloads ReadOnly Property Item(ByVal FieldReferenceName As String) As UserDefinedField
        Get
            For Each udf As UserDefinedField In Me

                If udf.FieldReferenceName = FieldReferenceName Then
                    Return udf
                End If

            Next

            Dim NewField As UserDefinedField = New UserDefinedField(FieldReferenceName, Nothing)
            Add(NewField)

            Return NewField

        End Get

    End Property

End Class
End Namespace
