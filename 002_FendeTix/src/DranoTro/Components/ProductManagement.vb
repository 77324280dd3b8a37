' Maintains the product list in Collection.Products, where names are unique ignoring case.
' Product_Get is the shared lookup. Add, edit and delete use it to detect clashes or find their
' target, call ChangeNotSaved after a change, and report outcomes as TheRequestResponse codes.
' Product_GetAll turns the list into display rows for the requested fields.
Imports FendeTix.DranoTro.Organization.modOrganization
Namespace DranoTro.Components
Public Class ProductManagement
    Public Shared Function Product_Get(ByVal ProductName As String) As Product
        Try
            For Each TheProduct As Product In Collection.Products
                ' Compares lower-cased names. A Nothing name on either side raises an exception,
                ' which is caught and returns Nothing.
                If TheProduct.Product_Name.ToLower = ProductName.ToLower Then Return TheProduct
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function Product_Add(ByVal Product As Product) As TheRequestResponse
        Try
            If Product_Get(Product.Product_Name) Is Nothing Then
                'ok to add
                Collection.Products.Add(Product)
                ChangeNotSaved()
                Return TheRequestResponse.[True]
            Else
                Return TheRequestResponse.Product_Exists
            End If
        Catch ex As Exception
            Return TheRequestResponse.Error_Processing_Data
        End Try
    End Function

    Public Shared Function Product_Edit(ByVal PreviousProductName As String, ByVal Product As Product) As TheRequestResponse
        Try
            Dim TheProduct As Product = Product_Get(PreviousProductName)
            If TheProduct IsNot Nothing Then
                If TheProduct.Product_Name.ToLower = Product.Product_Name.ToLower Or Product_Get(Product.Product_Name) Is Nothing Then
                    'ok to edit
                    Dim idx As Integer = Collection.Products.IndexOf(TheProduct)
                    ' The new object takes the old one's position: inserting first pushes the old
                    ' one down, then removing it by reference closes the gap. So [A,B,C] becomes
                    ' [A,B2,B,C] and then [A,B2,C]. References to the old object are not updated.
                    Collection.Products.Insert(idx, Product)
                    Collection.Products.Remove(TheProduct)
                    ChangeNotSaved()
                    Return TheRequestResponse.[True]
                Else
                    Return TheRequestResponse.Product_Exists
                End If
            Else
                Return TheRequestResponse.Product_NotFound
            End If
        Catch ex As Exception
            Return TheRequestResponse.Error_Processing_Data
        End Try
    End Function

    Public Shared Function Product_Delete(ByVal ProductName As String) As TheRequestResponse
        Try
            Dim TheProduct As Product = Product_Get(ProductName)
            If TheProduct IsNot Nothing Then
                'ok to Delete
                Collection.Products.Remove(TheProduct)
                ChangeNotSaved()
                Return TheRequestResponse.[True]
            Else
                Return TheRequestResponse.Product_NotFound
            End If
        Catch ex As Exception
            Return TheRequestResponse.Error_Processing_Data
        End Try
    End Function

    Public Shared Function Product_GetAll(ByVal FieldNames() As String) As Object()
        Dim RetVal(), RetSTRs() As Object
        Try
            ' With an empty list this declares an array with upper bound -1, which is a
            ' zero-length array rather than Nothing.
            ReDim RetSTRs(Collection.Products.Count - 1)

            For a As Integer = 0 To Collection.Products.Count - 1
                ' Each row is built by the product from FieldNames, in list order.
                RetSTRs(a) = DirectCast(Collection.Products.Item(a), Product).GenerateContentListItem(FieldNames)
            Next

            RetVal = RetSTRs
            Return RetVal
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
End Namespace
