' Wraps one primary image and an optional alternative image, and copies one of them into a Windows
' Forms ImageList when asked, choosing the Win32 helper or a plain Add by the ItemUseAlternative
' flag, the OS version and design mode.
Option Explicit On 

Imports System.ComponentModel

Namespace Components
''' <summary>
''' Represents an image waiting to be inserted on a parent <see cref="ImageContainer">ImageContainer</see>
''' component.
''' </summary>
<ToolboxItem(False), DesignTimeVisible(False)> _
Public Class ImageItem
    Inherits Component

    Private xParent As ImageContainer
    Private xItemImage As Image
    Private xItemAlternativeImage As Image
    Private xItemUseAlternative As Boolean = False

    Public Property ItemImage() As System.Drawing.Image
        Get
            Return xItemImage
        End Get
        Set(ByVal Value As Image)
            xItemImage = Value
        End Set
    End Property

    Public Property ItemAlternativeImage() As System.Drawing.Image
        Get
            Return xItemAlternativeImage
        End Get
        Set(ByVal Value As Image)
            xItemAlternativeImage = Value
        End Set
    End Property

    Public Property ItemUseAlternative() As Boolean
        Get
            Return xItemUseAlternative
        End Get
        Set(ByVal Value As Boolean)
            xItemUseAlternative = Value
        End Set
    End Property

    Public Sub AddImageToImageList(ByVal ImageList As ImageList)

        Const mOnlyShowXPImages As Boolean = True

        ' Any exception, such as an invalid cast when ItemImage is not a Bitmap, is swallowed, so
        ' the caller is never told that an add failed.
        Try

            If ImageList IsNot Nothing Then

                Select Case ItemUseAlternative
                    Case True
                        ' Version 5.1 or later, or any major version above 5, passes this test:
                        ' 5.0 takes the plain Add of the alternative image, while 5.1 or 6.0 sends
                        ' the primary image, not the alternative, through the XP helper.
                        If (System.Environment.OSVersion.Version.Major = 5 And System.Environment.OSVersion.Version.Minor >= 1) Or System.Environment.OSVersion.Version.Major > 5 Then
                            Win32.AddImageToImageListXP(ImageList, CType(ItemImage, Bitmap))
                        Else
                            ImageList.Images.Add(ItemAlternativeImage)
                        End If
                    Case False
                        ' Without the alternative flag, design mode picks the legacy helper and
                        ' runtime the normal one; both get the primary image cast to Bitmap.
                        If DesignMode Then
                            Win32.AddImageToImageListLegacy(ImageList, CType(ItemImage, Bitmap))
                        Else
                            Win32.AddImageToImageList(ImageList, CType(ItemImage, Bitmap))
                        End If
                End Select

            End If

        Catch ex As Exception

            'do nothing

        End Try

    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Image As Image)
        MyBase.New()
        ' Sets only the primary image; ItemUseAlternative keeps its False default.
        ItemImage = Image
    End Sub
End Class
End Namespace
