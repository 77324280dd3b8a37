Imports FendeTix.DranoTro.Components.Fields
Imports System.Collections.Generic

Namespace DranoTro.Components
''' <summary>
''' Presentation component helps with rendering data on the screen for TheD applications
''' </summary>
Public Class Presentation
    ''' <summary>
    ''' Returns the default column headers for an object type, limited to the field definitions that match the query policy.
    ''' </summary>
    ''' <param name="ObjectType">Object Type for customization</param>
    Public Shared Function GetDefaultColumnHeaders(ByVal ObjectType As TheObjectType, ByVal FieldDefinitionQueryPolicy As FieldQueryPolicy) As FieldCollection
        Dim fCol As New FieldCollection
        Try
            Dim fCollection As New FieldCollection
            For Each fDefn As FieldDefinition In FieldManagement.CachedObjects(ObjectType)
                If fDefn.Field_DefinitionCurrentPolicy.IsPolicy(FieldDefinitionQueryPolicy) Then
                    fCollection.Add(fDefn.Field_ReferenceName, fDefn.Field_Name, fDefn)
                End If

            Next
            fCol = fCollection
        Catch ex As Exception
            fCol = Nothing

        End Try
        Return fCol
    End Function
    ''' <summary>
    ''' Searches the Application Settings for an existing collection of columns. If the settings do not exists, then the default
    ''' column headers are used. These are saved as an application setting.
    ''' </summary>
    ''' <param name="ObjectType">Type of column (Audit, Client, Task etc)</param>
    Public Shared Function RenderColumnHeaders(ByVal ObjectType As TheObjectType, ByVal ListView As ListView, ByVal FieldDefinitionQueryPolicy As FieldQueryPolicy, Optional ByVal PromptUser As Boolean = True) As String()
        Dim fCollection As FieldCollection = dtFunctions.Settings("ColumnNames_" & ObjectType.ToString, GetDefaultColumnHeaders(ObjectType, FieldDefinitionQueryPolicy))
        Dim columnNames As New List(Of String)
        If fCollection IsNot Nothing Then
            'LoadSettings
            For Each fld As FendeTix.DranoTro.Components.Fields.Field In fCollection
                ListView.Columns.Add(New DraderelColumnHeader(fld.Field_Value, fld.Field_ReferenceName, fld.Field_Definition.Field_ColumnWidth))
                columnNames.Add(fld.Field_ReferenceName)
            Next
            dtFunctions.Settings("ColumnNames_" & ObjectType.ToString) = fCollection

        End If
        Return columnNames.ToArray()
    End Function


End Class
End Namespace
