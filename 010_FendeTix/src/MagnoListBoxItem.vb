' Holds one list entry's display data: text, an optional image, two free-form tag objects, and
' group-header and enabled flags. The constructors fill whichever of these are given, and the
' single-text constructor also reads a leading asterisk as a group-header marker. GetText and
' GetSubText split the stored text on a pipe character into a main line and a secondary line, so
' one string carries both.
Imports System.Drawing

''' <summary>
''' Class used by MagnoListbox item collection
''' </summary>
Public Class MagnoListBoxItem

#Region "Constructors"

    ''' <summary>
    ''' Instantiate a new item
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Instantiate a new item
    ''' </summary>
    Public Sub New(ByVal Text As String, ByVal Tag As Object)
        varText = Text
        varTag = Tag
    End Sub

    ''' <summary>
    ''' Instantiate a new item
    ''' </summary>
    Public Sub New(ByVal Text As String, ByVal Tag As Object, ByVal Image As Image)
        varText = Text
        varTag = Tag
        varImage = Image
    End Sub

    ''' <summary>
    ''' Instantiate a new item
    ''' </summary>
    Public Sub New(ByVal Text As String, ByVal Image As Image)
        varText = Text
        varImage = Image
    End Sub

    ''' <summary>
    ''' Instantiate a new item
    ''' </summary>
    Public Sub New(ByVal Text As String, ByVal Tag As Object, ByVal Image As Image, ByVal IsGroupHeader As Boolean)
        varText = Text
        varTag = Tag
        varImage = Image
        varIsGroupHeader = IsGroupHeader
    End Sub

    ''' <summary>
    ''' Instantiate a new item
    ''' </summary>
    Public Sub New(ByVal Text As String, ByVal IsGroupHeader As Boolean)
        varText = Text
        varIsGroupHeader = IsGroupHeader
    End Sub

    ''' <summary>
    ''' Instantiate a new item
    ''' </summary>
    Public Sub New(ByVal Text As String)
        varText = Text

        ' Comparing a String to Nothing in Visual Basic also treats an empty string as Nothing, so
        ' Text(0) is reached only for a string of at least one character.
        If Text <> Nothing Then
            ' A leading asterisk marks a header and is dropped from the shown text: "*Fruits"
            ' becomes a header item with text "Fruits". Me.Text is needed because the parameter
            ' hides the property.
            If Text(0) = "*" Then
                IsGroupHeader = True
                Me.Text = Text.Remove(0, 1)
            End If
        End If
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Gets the item's text
    ''' </summary>
    Public Function GetText() As String
        ' A Nothing text fails this type test, so an item built without text yields an empty
        ' string instead of failing.
        If TypeOf (Text) Is String Then
            ' Keeps the part before the first pipe: "Apples|Red" gives "Apples", and text with no
            ' pipe is returned whole.
            Return Text.Split("|"c)(0).ToString
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Gets the item's sub text
    ''' </summary>
    Public Function GetSubText() As String
        If TypeOf (Text) Is String Then
            ' Only text containing a pipe has a sub text: "Apples|Red|Large" gives "Red", and
            ' "Apples|" gives an empty string.
            If Text.IndexOf("|") > -1 Then
                Dim str() As String = Text.Split("|"c)
                If str.Length > 1 Then
                    Return str(1).ToString
                End If
            Else
                Return ""
            End If
        Else
            Return ""
        End If
    End Function

#End Region

#Region "Properties"

    Private varText As String
    Public Property Text() As String
        Get
            Return varText
        End Get
        Set(ByVal value As String)
            varText = value
        End Set
    End Property

    Private varTag As Object
    Public Property Tag() As Object
        Get
            Return varTag
        End Get
        Set(ByVal value As Object)
            varTag = value
        End Set
    End Property

    Private varTag2 As Object
    Public Property Tag2() As Object
        Get
            Return varTag2
        End Get
        Set(ByVal value As Object)
            varTag2 = value
        End Set
    End Property

    Private varImage As Image
    Public Property Image() As Image
        Get
            Return varImage
        End Get
        Set(ByVal value As Image)
            varImage = value
        End Set
    End Property

    Private varIsGroupHeader As Boolean = False
    Public Property IsGroupHeader() As Boolean
        Get
            Return varIsGroupHeader
        End Get
        Set(ByVal value As Boolean)
            varIsGroupHeader = value
        End Set
    End Property

    Private varIsEnabled As Boolean = True
    Public Property IsEnabled() As Boolean
        Get
            Return varIsEnabled
        End Get
        Set(ByVal value As Boolean)
            varIsEnabled = value
        End Set
    End Property

#End Region

End Class
