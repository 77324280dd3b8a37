' Defines products whose name, type and manufacturer are kept as named fields read through
' GetFieldByReference. A product's suppliers are held as a ProductVendorCollection in the
' "products_vendors" field. GenerateVendorString joins the vendor names, and
' GenerateContentListItem places that text into a fixed-position row. ProductVendor carries
' per-vendor part number, support, warranty and price text, and ProductVendorCollection gives
' typed access to those entries.
#Region "Imports"
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Management
Imports FendeTix.DranoTro.Components.Utility
#End Region


Namespace DranoTro.Components

    <Serializable()> Public Class Product
        Inherits ObjectParent

#Region "Properties"

        ''' <summary>
        ''' The getter repairs the field the same way as the bulletin recipients do. A Nothing or
        ''' wrongly typed field is replaced with a new empty ProductVendorCollection before it is
        ''' returned, so a stored value of another type is lost.
        ''' </summary>
        Public Property Product_Vendors() As ProductVendorCollection
            Get
                If Me.GetFieldByReference("products_vendors").Field_Value IsNot Nothing Then
                    If Not TypeOf (Me.GetFieldByReference("products_vendors").Field_Value) Is ProductVendorCollection Then
                        Me.GetFieldByReference("products_vendors").Field_Value = New ProductVendorCollection
                    End If
                Else
                    Me.GetFieldByReference("products_vendors").Field_Value = New ProductVendorCollection
                End If
                Return Me.GetFieldByReference("products_vendors").Field_Value
            End Get
            Set(ByVal Value As ProductVendorCollection)
                Me.GetFieldByReference("products_vendors").Field_Value = Value
            End Set
        End Property
        Public Property Product_Name() As String
            Get
                Return Me.GetFieldByReference("Product_Name").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Product_Name").Field_Value = value
            End Set
        End Property
        Public Property Product_Type() As String
            Get
                Return Me.GetFieldByReference("Product_Type").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Product_Type").Field_Value = value
            End Set
        End Property
        Public Property Product_Manufacturer() As String
            Get
                Return Me.GetFieldByReference("Product_Manufacturer").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Product_Manufacturer").Field_Value = value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Returns five values by position: the label "Product", the name, the comma-joined
        ''' vendors, the manufacturer and the type. Dim Object_Array(4) gives indices 0 to 4.
        ''' </summary>
        Public Function GenerateContentListItem() As Object()
            Dim Object_Array(4) As Object
            Object_Array(0) = "Product"
            Object_Array(1) = Me.Product_Name
            Object_Array(2) = GenerateVendorString()
            Object_Array(3) = Me.Product_Manufacturer
            Object_Array(4) = Me.Product_Type
            Return Object_Array
        End Function
        ''' <summary>
        ''' No return type is declared, so the function returns Object. Vendors "Acme" and "Zen"
        ''' give "Acme, Zen". With no vendors the loop never runs and the result is Nothing.
        ''' </summary>
        Public Function GenerateVendorString()
            Dim Vendor_String As String
            For Each Vendor As ProductVendor In Product_Vendors
                ' The position from IndexOf decides the separator. Only index 0 starts the string,
                ' and every other vendor is appended after ", ".
                Dim Index As Integer = Product_Vendors.IndexOf(Vendor)

                If Index = 0 Then
                    Vendor_String = Vendor.Vendor_Name
                Else
                    Vendor_String = Vendor_String & ", " & Vendor.Vendor_Name
                End If

            Next
            Return Vendor_String
        End Function

    End Class

#Region "Classes"

    <Serializable()> Public Class ProductVendor
        Inherits ObjectBase

#Region "Properties"
        Public Property Vendor_Name() As String
            Get
                Return Me.GetFieldByReference("Vendor_Name").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Vendor_Name").Field_Value = value
            End Set
        End Property
        Public Property Product_Part_No() As String
            Get
                Return Me.GetFieldByReference("Product_Part_No").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Product_Part_No").Field_Value = value
            End Set
        End Property
        Public Property Product_Support() As String
            Get
                Return Me.GetFieldByReference("Product_Support").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Product_Support").Field_Value = value
            End Set
        End Property
        Public Property Product_Warranty() As String
            Get
                Return Me.GetFieldByReference("Product_Warranty").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Product_Warranty").Field_Value = value
            End Set
        End Property
        ''' <summary>
        ''' Price is kept as text like every other vendor value, so no numeric check or formatting
        ''' is applied here.
        ''' </summary>
        Public Property Product_Price() As String
            Get
                Return Me.GetFieldByReference("Product_Price").Field_Value
            End Get
            Set(ByVal value As String)
                Me.GetFieldByReference("Product_Price").Field_Value = value
            End Set
        End Property

#End Region

    End Class

    <Serializable()> Public Class ProductVendorCollection
        Inherits ObjectBaseCollection

        ''' <summary>
        ''' Accepts only ProductVendor objects and returns the base Add's Integer.
        ''' </summary>
        Public Function Add(ByVal ProductVendor As ProductVendor) As Integer
            Return MyBase.Add(ProductVendor)
        End Function
        Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Reads use the base Item overload that takes GetType(ProductVendor), which gives typed
        ''' entries. Writes store the value unchanged.
        ''' </summary>
        Default Public Property Vendor(ByVal Index As Integer) As ProductVendor
            Get
                Return MyBase.Item(Index, GetType(ProductVendor))
            End Get
            Set(ByVal Value As ProductVendor)
                MyBase.Item(Index) = Value
            End Set
        End Property

    End Class

#End Region

End Namespace
