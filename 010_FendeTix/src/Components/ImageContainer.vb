Option Explicit On
Option Strict On

Imports System.ComponentModel

Namespace Components
''' <summary>
''' Represents a container for <see cref="ImageItem">ImageItem</see> components.
''' </summary>
''' <remarks>
''' ImageContainer holds a collection of images ready to be added to a .NET ImageList component
''' during design and at runtime. It lets you assign valid System.Drawing.Images to individual
''' items and handles all the cumbersome operations of adding them to the ImageList.
''' </remarks>
''' <example>
''' <code lang="VB">
'''Dim imgContainer as New ImageContainer
'''
''' Add some images... 
'''
'''imgContainer.ImageItems.Add(New ImageItem(Image1))
'''imgContainer.ImageItems.Add(New ImageItem(Image2))
'''
''' ..then, later on, copy images to ImageList
''' 
'''imgContainer.ConvertItemsToImageList(ImageList1,True)
'''
''' This clears the ImageList and includes all images in the collection
''' 
'''</code>
'''</example>
<DefaultEvent("OnImageAdded")> _
Public Class ImageContainer
    Inherits Component

    Public Event OnImageAdded()
    ''' <summary>
    ''' Items added through this collection raise OnImageAdded on this container, once per Add.
    ''' </summary>
    Private xImageItems As New ImageCollection(Me)

    ''' <summary>
    ''' Components built here are not added to any container, so the owner must dispose them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' A collection of images for the ImageContainer
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public Property ImageItems() As ImageCollection
        Get
            Return xImageItems
        End Get
        Set(ByVal Value As ImageCollection)
            xImageItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Does nothing when ImageList is Nothing. With ClearFormerImages False, items are appended:
    ''' three existing images plus two items put those items at indexes 3 and 4.
    ''' </summary>
    Public Sub ConvertItemsToImageList(ByVal ImageList As ImageList, ByVal ClearFormerImages As Boolean)
        Dim I As ImageItem
        If ImageList IsNot Nothing Then
            If ClearFormerImages Then
                ImageList.Images.Clear()
            End If
            ' Images are added in collection order, so list indexes follow collection positions as
            ' long as every item adds.
            For Each I In ImageItems
                I.AddImageToImageList(ImageList)
            Next
        End If
    End Sub

    Friend Sub OnImageAddedHandler()
        RaiseEvent OnImageAdded()
    End Sub
End Class
End Namespace
