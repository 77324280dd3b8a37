' Maintains simple name lists stored one table per object type, where each row's list value lives
' in a single column. Each method opens its own data access connection with a fresh GUID and
' closes it in a Finally block, while List_GetTableColumnName supplies the column and
' Objects_GetTableName the table. List_Add consults List_ItemExists first, so a name is inserted
' only when no matching row is reported. Removal either targets the rows matching one name or
' deletes every row of the table.
Option Strict On

Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.Fields


Namespace DranoTro.Components

Public Class ListManagement
    Inherits DataManagement

    ''' <summary>
    ''' Loads every row of the type's table, using an empty filter, and copies each row's mapped
    ''' column into a new ListCollection in retrieval order after converting it with CStr. An empty
    ''' table yields an empty collection.
    ''' </summary>
    Public Shared Function List_GetCollectionList(ByVal ObjectType As TheObjectType) As ListCollection

        Dim TableName As String = Objects_GetTableName(ObjectType)
        Dim TableColumnName As String = List_GetTableColumnName(ObjectType)

        Dim GetObjects As ObjectBaseCollection = Objects_Retrieve(TableName, "")

        Dim NewCollectionList As New ListCollection(ObjectType)

        For Each AddObject As ObjectBase In GetObjects
            NewCollectionList.BaseAdd(CStr(AddObject.GetFieldByReference(TableColumnName).Field_Value))
        Next

        Return NewCollectionList

    End Function

    ''' <summary>
    ''' Counts the rows whose mapped column equals ItemName. A failed query, or a failure while
    ''' opening or closing the connection, also reports True. Callers such as List_Add therefore
    ''' treat an unreadable table as if the item already exists.
    ''' </summary>
    Public Shared Function List_ItemExists(ByVal ObjectType As TheObjectType, ByVal ItemName As String) As Boolean

        Try

            Dim Guid As String = System.Guid.NewGuid.ToString
            Dim DAL As DataAccessLayer = DAL_Open("Determining if object [" & ItemName & "] exists", Guid)
            Dim Success As Boolean = True

            Try

                Dim Query As DataQuery = New DataQuery( _
                                           "SELECT * FROM " & Objects_GetTableName(ObjectType), _
                                           " WHERE " & List_GetTableColumnName(ObjectType) & "=""" & ItemName & """" _
                                        )

                Dim Result As Integer = DAL.ExecuteDataSet(Query.FormattedQueryStatement, CommandType.Text, Query.Parameters()).Tables(0).Rows.Count

                If Result > 0 Then
                    Success = True
                Else
                    Success = False
                End If

            Catch ex As Exception
                Success = True
            Finally
                DAL_Close(DAL, Guid)
            End Try

            Return Success

        Catch ex As Exception
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when the name was absent and the insert reported at least one affected
    ''' row. An existing name, a failed existence check or an insert error all give False. For
    ''' example, adding a department name that is already stored returns False without touching the
    ''' table.
    ''' </summary>
    Public Shared Function List_Add(ByVal ObjectType As TheObjectType, ByVal ItemName As String) As Boolean

        If Not List_ItemExists(ObjectType, ItemName) Then

            Dim Guid As String = System.Guid.NewGuid.ToString
            Dim DAL As DataAccessLayer = DAL_Open("Adding item [" & ItemName & "]", Guid)

            Try

                If DAL.Data_Record_Create(Objects_GetTableName(ObjectType), _
                        New Field() _
                        { _
                            New Field(List_GetTableColumnName(ObjectType), ItemName) _
                        } _
                        ) > 0 Then Return True Else Return False

            Catch ex As Exception
                Return False
            Finally
                DAL_Close(DAL, Guid)
            End Try

        End If

        Return False

    End Function

    ''' <summary>
    ''' Maps a type to the column that holds its list value. Several types share a column: Vendor
    ''' and Company both use Company_Name, and the five user-style types all use User_Name. Any type
    ''' not listed falls through, so the function returns Nothing.
    ''' </summary>
    Public Shared Function List_GetTableColumnName(ByVal ObjectType As TheObjectType) As String

        Select Case ObjectType

            Case TheObjectType.WorkOrderCategory : Return "Work_Order_Category"
            Case TheObjectType.Department : Return "Department"
            Case TheObjectType.Location : Return "Location"
            Case TheObjectType.ProductType : Return "Product_Type"
            Case TheObjectType.WorkOrderStatus : Return "Work_Order_Status"
            Case TheObjectType.KnowledgeBaseCategory : Return "Knowledge_Base_Category"
            Case TheObjectType.Vendor : Return "Company_Name"
            Case TheObjectType.Company : Return "Company_Name"
            Case TheObjectType.User : Return "User_Name"
            Case TheObjectType.Administrator : Return "User_Name"
            Case TheObjectType.Customer : Return "User_Name"
            Case TheObjectType.Staff : Return "User_Name"
            Case TheObjectType.Technician : Return "User_Name"
            Case TheObjectType.Asset : Return "Asset_Name"

        End Select

    End Function

    ''' <summary>
    ''' Deletes every row whose mapped column equals ItemName, so duplicate entries are removed
    ''' together. True means at least one row was deleted, while False covers both no match and an
    ''' error.
    ''' </summary>
    Public Shared Function List_Remove(ByVal ObjectType As TheObjectType, ByVal ItemName As String) As Boolean

        Dim Guid As String = System.Guid.NewGuid.ToString
        Dim DAL As DataAccessLayer = DAL_Open("Removing item from list", Guid)

        Try

            Dim Query As DataQuery = New DataQuery( _
                                       "DELETE FROM " & Objects_GetTableName(ObjectType), _
                                       " WHERE " & List_GetTableColumnName(ObjectType) & "=""" & ItemName & """" _
                                    )

            Dim Result As Integer = CInt(DAL.ExecuteCommand(Query.FormattedQueryStatement, CommandType.Text, Query.Parameters))

            If Result > 0 Then

                Return True

            Else
                Return False
            End If


        Catch ex As Exception
            Return False
        Finally
            DAL_Close(DAL, Guid)
        End Try

    End Function

    ''' <summary>
    ''' Empties the type's whole table. The result depends on the affected-row count, so clearing a
    ''' table that is already empty returns False even though the command ran.
    ''' </summary>
    Public Shared Function List_RemovalAll(ByVal ObjectType As TheObjectType) As Boolean

        Dim Guid As String = System.Guid.NewGuid.ToString
        Dim DAL As DataAccessLayer = DAL_Open("Removing all items from list", Guid)
        Dim SqlCommand As String = "DELETE FROM " & Objects_GetTableName(ObjectType)

        Try

            Dim Result As Integer = CInt(DAL.ExecuteCommand(SqlCommand, CommandType.Text, Nothing))

            If Result > 0 Then
                Return True
            Else
                Return False
            End If


        Catch ex As Exception
            Return False
        Finally
            DAL_Close(DAL, Guid)
        End Try

    End Function

End Class

End Namespace
