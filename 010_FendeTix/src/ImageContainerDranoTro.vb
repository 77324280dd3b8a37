' Keeps eight hidden 16x16 picture boxes as a store for icon images, not as visible controls. The
' constructor's InitializeComponent call creates the boxes and loads each image from this class's
' embedded resources by its "<field>.Image" key. AddToImageList copies five of the images into an
' ImageList through an ImageContainer. The two lookup functions map a type name or an object type,
' plus a work order priority, to one stored image. Every other member reads the fields that
' InitializeComponent fills, so they work only on a constructed instance.
Option Explicit On 
Option Strict On

Imports FendeTix.Components
Imports System.ComponentModel

Public Class ImageContainerDranoTro
    Inherits Component

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Chains to the parameterless constructor first, so the images are loaded before the component
    ''' joins the container; the container then disposes it along with its other components.
    ''' </summary>
    Public Sub New(ByVal Container As IContainer)
        Me.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed members are released only on an explicit Dispose; the finalizer path, where
        ' disposing is False, skips them, and the null check covers a components field that was
        ' never assigned.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These boxes are never added to any control collection and are hidden, so callers use only
    ''' their Image properties.
    ''' </summary>
    Friend WithEvents imgWorkOrderLow As System.Windows.Forms.PictureBox
    Friend WithEvents imgWorkOrderHigh As System.Windows.Forms.PictureBox
    Friend WithEvents imgAsset As System.Windows.Forms.PictureBox
    Friend WithEvents imgCompany As System.Windows.Forms.PictureBox
    Friend WithEvents imgArticle As System.Windows.Forms.PictureBox
    Friend WithEvents imgWorkOrderMedium As System.Windows.Forms.PictureBox
    Friend WithEvents imgUser As System.Windows.Forms.PictureBox
    Friend WithEvents imgFolder As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ImageContainerDranoTro))
        Me.imgWorkOrderLow = New System.Windows.Forms.PictureBox
        Me.imgWorkOrderHigh = New System.Windows.Forms.PictureBox
        Me.imgAsset = New System.Windows.Forms.PictureBox
        Me.imgCompany = New System.Windows.Forms.PictureBox
        Me.imgArticle = New System.Windows.Forms.PictureBox
        Me.imgWorkOrderMedium = New System.Windows.Forms.PictureBox
        Me.imgUser = New System.Windows.Forms.PictureBox
        Me.imgFolder = New System.Windows.Forms.PictureBox
        '
        'imgWorkOrderLow
        '
        Me.imgWorkOrderLow.Image = CType(resources.GetObject("imgWorkOrderLow.Image"), System.Drawing.Image)
        Me.imgWorkOrderLow.Location = New System.Drawing.Point(17, 54)
        Me.imgWorkOrderLow.Name = "imgWorkOrderLow"
        Me.imgWorkOrderLow.Size = New System.Drawing.Size(16, 16)
        Me.imgWorkOrderLow.TabIndex = 23
        Me.imgWorkOrderLow.TabStop = False
        Me.imgWorkOrderLow.Visible = False
        '
        'imgWorkOrderHigh
        '
        Me.imgWorkOrderHigh.Image = CType(resources.GetObject("imgWorkOrderHigh.Image"), System.Drawing.Image)
        Me.imgWorkOrderHigh.Location = New System.Drawing.Point(161, 54)
        Me.imgWorkOrderHigh.Name = "imgWorkOrderHigh"
        Me.imgWorkOrderHigh.Size = New System.Drawing.Size(16, 16)
        Me.imgWorkOrderHigh.TabIndex = 22
        Me.imgWorkOrderHigh.TabStop = False
        Me.imgWorkOrderHigh.Visible = False
        '
        'imgAsset
        '
        Me.imgAsset.Image = CType(resources.GetObject("imgAsset.Image"), System.Drawing.Image)
        Me.imgAsset.Location = New System.Drawing.Point(308, 54)
        Me.imgAsset.Name = "imgAsset"
        Me.imgAsset.Size = New System.Drawing.Size(16, 16)
        Me.imgAsset.TabIndex = 21
        Me.imgAsset.TabStop = False
        Me.imgAsset.Visible = False
        '
        'imgCompany
        '
        Me.imgCompany.Image = CType(resources.GetObject("imgCompany.Image"), System.Drawing.Image)
        Me.imgCompany.Location = New System.Drawing.Point(404, 54)
        Me.imgCompany.Name = "imgCompany"
        Me.imgCompany.Size = New System.Drawing.Size(16, 16)
        Me.imgCompany.TabIndex = 20
        Me.imgCompany.TabStop = False
        Me.imgCompany.Visible = False
        '
        'imgArticle
        '
        Me.imgArticle.Image = CType(resources.GetObject("imgArticle.Image"), System.Drawing.Image)
        Me.imgArticle.Location = New System.Drawing.Point(520, 54)
        Me.imgArticle.Name = "imgArticle"
        Me.imgArticle.Size = New System.Drawing.Size(16, 16)
        Me.imgArticle.TabIndex = 19
        Me.imgArticle.TabStop = False
        Me.imgArticle.Visible = False
        '
        'imgWorkOrderMedium
        '
        Me.imgWorkOrderMedium.Image = CType(resources.GetObject("imgWorkOrderMedium.Image"), System.Drawing.Image)
        Me.imgWorkOrderMedium.Location = New System.Drawing.Point(621, 54)
        Me.imgWorkOrderMedium.Name = "imgWorkOrderMedium"
        Me.imgWorkOrderMedium.Size = New System.Drawing.Size(16, 16)
        Me.imgWorkOrderMedium.TabIndex = 18
        Me.imgWorkOrderMedium.TabStop = False
        Me.imgWorkOrderMedium.Visible = False
        '
        'imgUser
        '
        Me.imgUser.Image = CType(resources.GetObject("imgUser.Image"), System.Drawing.Image)
        Me.imgUser.Location = New System.Drawing.Point(784, 54)
        Me.imgUser.Name = "imgUser"
        Me.imgUser.Size = New System.Drawing.Size(16, 16)
        Me.imgUser.TabIndex = 17
        Me.imgUser.TabStop = False
        Me.imgUser.Visible = False
        '
        'imgFolder
        '
        Me.imgFolder.Image = CType(resources.GetObject("imgFolder.Image"), System.Drawing.Image)
        Me.imgFolder.Location = New System.Drawing.Point(17, 91)
        Me.imgFolder.Name = "imgFolder"
        Me.imgFolder.Size = New System.Drawing.Size(16, 16)
        Me.imgFolder.TabIndex = 17
        Me.imgFolder.TabStop = False
        Me.imgFolder.Visible = False

    End Sub

#End Region

    ''' <summary>
    ''' Clears the list, then fills indexes 0 to 4 as medium work order, user, company, article,
    ''' asset. Callers indexing the list depend on this order. High and low work order and folder
    ''' images are not added.
    ''' </summary>
    Public Sub AddToImageList(ByRef ImageList As ImageList)

        ' The order of these Adds sets the image list indexes, so a new image must go at the end
        ' to keep existing indexes valid.
        Dim I As New ImageContainer
        I.ImageItems.Add(New ImageItem(imgWorkOrderMedium.Image))
        I.ImageItems.Add(New ImageItem(imgUser.Image))
        I.ImageItems.Add(New ImageItem(imgCompany.Image))
        I.ImageItems.Add(New ImageItem(imgArticle.Image))
        I.ImageItems.Add(New ImageItem(imgAsset.Image))
        I.ConvertItemsToImageList(ImageList, True)

    End Sub

    ''' <summary>
    ''' Matching is case-sensitive. A string matching no case returns Nothing. Priority 0 is high, 1
    ''' medium, 2 low, and any other number falls back to medium. A priority CInt cannot convert
    ''' throws instead of falling back.
    ''' </summary>
    Public Function GetImageFromTypeString(ByVal TypeString As String, _
            Optional ByVal WorkOrderPriority As Object = 1) As Image

        ' Only an exact match counts, so a string such as "Work Order " with a trailing space
        ' returns Nothing.
        Select Case TypeString
            Case "Work Order"
                ' CInt accepts strings and rounds fractions to even, so "2" and 2.5 both give 2
                ' and return the low image. Nothing converts to 0, so a Nothing priority returns
                ' the high image rather than medium.
                Select Case CInt(WorkOrderPriority)
                    Case 0
                        Return imgWorkOrderHigh.Image
                    Case 1
                        Return imgWorkOrderMedium.Image
                    Case 2
                        Return imgWorkOrderLow.Image
                    Case Else
                        Return imgWorkOrderMedium.Image
                End Select
            Case "User"
                Return imgUser.Image
            Case "Company"
                Return imgCompany.Image
            Case "Article"
                Return imgArticle.Image
            Case "Asset"
                Return imgAsset.Image
            Case "Folder"
                Return imgFolder.Image
        End Select

    End Function

    ''' <summary>
    ''' KnowledgeBase uses the article image. Unlisted object types return Nothing, and unlisted
    ''' priorities fall back to medium.
    ''' </summary>
    Public Function GetImageFromObjectType(ByVal ObjectType As TheObjectType, Optional ByVal WorkOrderPriority As TheWorkOrderPriority = TheWorkOrderPriority.Medium) As Image

        Select Case ObjectType
            Case TheObjectType.WorkOrder
                ' Unlike the string overload, this matches enum members by name, so it does not
                ' depend on their numeric values.
                Select Case WorkOrderPriority
                    Case TheWorkOrderPriority.High
                        Return imgWorkOrderHigh.Image
                    Case TheWorkOrderPriority.Medium
                        Return imgWorkOrderMedium.Image
                    Case TheWorkOrderPriority.Low
                        Return imgWorkOrderLow.Image
                    Case Else
                        Return imgWorkOrderMedium.Image
                End Select
            Case TheObjectType.User
                Return imgUser.Image
            Case TheObjectType.Company
                Return imgCompany.Image
            Case TheObjectType.KnowledgeBase
                Return imgArticle.Image
            Case TheObjectType.Asset
                Return imgAsset.Image
            Case TheObjectType.Folder
                Return imgFolder.Image
        End Select

    End Function

End Class
