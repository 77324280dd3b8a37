' Maintains the work-order category names in modOrganization.Collection.WorkOrderCategories: add,
' case-insensitive remove, list as an array, clear. Each of the three changing methods ends with
' ChangeNotSaved.
Imports FendeTix.DranoTro.Organization

Namespace DranoTro.Components
Public Class CategoryManagement
    Public Shared Sub Category_Add(ByVal Name As String)
        modOrganization.Collection.WorkOrderCategories.Add(Name)
        ChangeNotSaved()
    End Sub
    Public Shared Sub Category_Remove(ByVal Name As String)
        ' Removing inside the loop works only because Exit Sub follows at once; when nothing
        ' matches, ChangeNotSaved still runs.
        For Each Category As String In modOrganization.Collection.WorkOrderCategories
            If Category.ToLower = Name.ToLower Then
                modOrganization.Collection.WorkOrderCategories.Remove(Category)
                ChangeNotSaved()
                Exit Sub
            End If
        Next
        ChangeNotSaved()
    End Sub
    Public Shared Function Category_GetCategories() As Object()
        Return modOrganization.Collection.WorkOrderCategories.ToArray()
    End Function
    Public Shared Sub Category_ClearAll()
        modOrganization.Collection.WorkOrderCategories.Clear()
        ChangeNotSaved()
    End Sub
End Class
End Namespace
