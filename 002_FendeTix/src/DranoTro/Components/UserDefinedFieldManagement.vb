' Manages the user-defined field definitions stored in Collection.Settings_UserDefinedFields. Add,
' edit and delete treat names as unique ignoring case and check that rule before changing
' anything. They call ChangeNotSaved after a change and return TheRequestResponse codes, reporting
' exceptions as FieldDefinitionError. UserDefinedField_Get and UserDefinedField_RetrieveAll only
' read, and return Nothing on failure.
Imports FendeTix.DranoTro.Organization.modOrganization
Namespace DranoTro.Components
Public Class UserDefinedFieldManagement
    Public Shared Function UserDefinedField_Get(ByVal Name As String) As UserDefinedField
        Try
            For Each TheField As UserDefinedField In Collection.Settings_UserDefinedFields
                ' Unlike the other methods, this compares names with case, so "Color" does not
                ' find "color". With no match the loop ends and the function returns Nothing.
                If TheField.Field_Name = Name Then
                    Return TheField
                End If
            Next
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function UserDefinedField_RetrieveAll() As Object()
        Try
            Dim RetVal As New ArrayList
            For Each TheField As UserDefinedField In Collection.Settings_UserDefinedFields
                RetVal.Add(TheField)
            Next
            Return RetVal.ToArray
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function UserDefinedField_Add(ByVal Name As String, _
                                                ByVal ObjectType As TheObjectType, _
                                                ByVal DataType As TheUserDefinedDataType, _
                                                Optional ByVal ListItems() As String = Nothing) As TheRequestResponse
        Try
            'first see if it already exists
            For Each TheField As UserDefinedField In Collection.Settings_UserDefinedFields
                ' A Nothing name on either side throws here and is reported as
                ' FieldDefinitionError.
                If TheField.Field_Name.ToLower = Name.ToLower Then
                    Return TheRequestResponse.FieldDefinitionExists
                End If
            Next
            'add it because it does not exist
            Dim UDF As New UserDefinedField
            UDF.Field_Name = Name
            UDF.Field_DataType = DataType
            UDF.Field_AppliesTo = TheObjectType.All
            ' ListItems defaults to Nothing, so a field added without a list stores Nothing rather
            ' than an empty array.
            UDF.Field_Items = ListItems
            Collection.Settings_UserDefinedFields.Add(UDF)
            ChangeNotSaved()
            Return TheRequestResponse.[True]
        Catch ex As Exception
            Return TheRequestResponse.FieldDefinitionError
        End Try
    End Function

    Public Shared Function UserDefinedField_Edit(ByVal Name As String, _
                                                 ByVal NewName As String, _
                                                 ByVal ObjectType As TheObjectType, _
                                                 ByVal NewDataType As TheUserDefinedDataType, _
                                                 Optional ByVal NewListItems() As String = Nothing) As TheRequestResponse
        Try
            'first see if it already exists
            If Name.ToLower <> NewName.ToLower Then
                'names are different, so check that the new name is not taken
                For Each TheField As UserDefinedField In Collection.Settings_UserDefinedFields
                    If TheField.Field_Name.ToLower = NewName.ToLower Then
                        Return TheRequestResponse.FieldDefinitionExists
                    End If
                Next
            End If

            For Each TheField As UserDefinedField In Collection.Settings_UserDefinedFields
                If TheField.Field_Name.ToLower = Name.ToLower Then
                    ' Every property is overwritten, including Field_Items, so omitting
                    ' NewListItems sets the stored list to Nothing.
                    TheField.Field_Name = NewName
                    TheField.Field_AppliesTo = ObjectType
                    TheField.Field_DataType = NewDataType
                    TheField.Field_Items = NewListItems
                    ChangeNotSaved()
                    Return TheRequestResponse.[True]
                End If

            Next
            Return TheRequestResponse.UserDefinedField_NotFound
        Catch ex As Exception
            Return TheRequestResponse.FieldDefinitionError
        End Try
    End Function

    Public Shared Function UserDefinedField_Delete(ByVal Name As String) As TheRequestResponse
        Try
            'first see if it already exists
            For Each TheField As UserDefinedField In Collection.Settings_UserDefinedFields
                If TheField.Field_Name.ToLower = Name.ToLower Then
                    ' Returning right after Remove means the loop never advances over the changed
                    ' collection, and only the first matching field is removed.
                    Collection.Settings_UserDefinedFields.Remove(TheField)
                    ChangeNotSaved()
                    'delete it
                    Return TheRequestResponse.[True]
                End If
            Next
            Return TheRequestResponse.UserDefinedField_NotFound
        Catch ex As Exception
            Return TheRequestResponse.FieldDefinitionError
        End Try
    End Function
End Class
End Namespace
