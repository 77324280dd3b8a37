' Creates, retrieves, edits, deletes and lists products through the generic object layer, keeping
' product names unique. Create and edit both look up the product by name first and refuse a name
' held by another product with Product_Exists. Every call turns any exception into a Response
' carrying Unknown.
Namespace DranoTro.Components
Public Class ProductManagement : Inherits Data.DataManagement

#Region " Create / Retrieve / Edit / Delete "
    '****************************************************************
    'Retrieves Individual Object
    '****************************************************************
    Public Shared Function Product_Retrieve(ByVal Identifier As Integer) As Response
        Try
            Return ObjectManagement.Objects_RetrieveObject(New Fields.Field("Identifier", Identifier), TheObjectType.Product)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    '****************************************************************
    'Retrieves Individual Object
    '****************************************************************
    Public Shared Function Product_Retrieve(ByVal ProductName As String) As Response
        Try
            ' Name lookup backs the uniqueness checks in Product_Create and Product_Edit.
            Return ObjectManagement.Objects_RetrieveObject(New Fields.Field("Product_Name", ProductName), TheObjectType.Product)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    '****************************************************************
    'Creates the Object
    '****************************************************************
    Public Shared Function Product_Create(ByVal Product As Product) As Response
        Try
            ' New products are always filed under "\Products".
            Product.Path = "\Products"
            ' Creation goes ahead only when the name lookup doesn't succeed. A lookup that fails
            ' for another reason also lets creation proceed.
            If Product_Retrieve(Product.Product_Name).Response <> TheRequestResponse.True Then
                Return ObjectManagement.Objects_Create(Product, TheObjectType.Product)
            Else
                Return New Response(TheRequestResponse.Product_Exists)
            End If
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    '****************************************************************
    'Edits the Object
    '****************************************************************
    Public Shared Function Product_Edit(ByVal Product As Product) As Response
        Try
            ' If no product has the name, or the one found has the same Identifier (the name is
            ' unchanged), the save goes ahead. For example, editing product 5 to a name already
            ' held by product 9 returns Product_Exists.
            Dim RetrievedProduct As Product = Product_Retrieve(Product.Product_Name).ReturnObject
            If RetrievedProduct Is Nothing Then Return ObjectManagement.Objects_Save(Product, New Fields.Field("Identifier", Product.Identifier), TheObjectType.Product)
            If RetrievedProduct.Identifier = Product.Identifier Then Return ObjectManagement.Objects_Save(Product, New Fields.Field("Identifier", Product.Identifier), TheObjectType.Product)
            Return New Response(TheRequestResponse.Product_Exists)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
    '****************************************************************
    'Deletes the Object
    '****************************************************************
    Public Shared Function Product_Delete(ByVal Identifier As Integer) As Response
        Try
            ' Deletion goes through Data.DataManagement.Objects_Delete directly, keyed on the
            ' Identifier field.
            Return Data.DataManagement.Objects_Delete(New Fields.Field("Identifier", Identifier), TheObjectType.Product)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
#End Region

#Region " Collection Management "
    '****************************************************************
    'Retrieves Collection
    '****************************************************************
    Public Shared Function Product_RetrieveCollectionArray() As Response
        Try
            Return ObjectManagement.Objects_RetrieveCollectionArray(New String() {}, TheObjectType.Product, Nothing)
        Catch ex As Exception
            Return New Response(TheRequestResponse.Unknown)
        End Try
    End Function
#End Region

End Class
End Namespace
