' Extends the standard button with an image set through a native image-list message and an
' optional drop-down mode. Construction, setting ButtonImage and setting Enabled all call
' SetImage. SetImage rebuilds the ImageList from ButtonImage, sends it to the button handle and
' then invalidates the button. When DropDown is on, a mouse press opens DropDownContextMenu below
' the button. In the same mode, WndProc paints a glyph at the right edge after every message, grey
' when the button or its parent is disabled. OnClick passes clicks on only while the button is
' enabled.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

<ToolboxItem(True)> Public Class DraderelButton
    Inherits System.Windows.Forms.Button
#Region " ImageList Handler "
    Private ComCtlMajorVersion = -1
    ''' <summary>
    ''' lParam is declared ByRef BUTTON_IMAGELIST, so the structure is marshalled by reference with
    ''' the message.
    ''' </summary>
    Private Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByRef lParam As BUTTON_IMAGELIST) As Integer

    ''' <summary>
    ''' Field order follows the native layout read by the message: image list handle, margin
    ''' rectangle, alignment.
    ''' </summary>
    Private Structure BUTTON_IMAGELIST
        Public himl As IntPtr
        Public margin As RECT
        Public uAlign As Integer
    End Structure

    Private Structure DLLVERSIONINFO
        Public cbSize As Integer
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
        Public dwPlatformID As Integer
    End Structure


#End Region

    Dim DisabledImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' SetImage always sends uAlign 0, the value of Left.
    ''' </summary>
    Public Enum Alignment As Integer
        Left = 0
        Right = 1
        Top = 2
        Bottom = 3
        Center = 4
    End Enum

    ''' <summary>
    ''' Margin in pixels, with fields in left, top, right, bottom order as the native RECT expects.
    ''' </summary>
    Public Structure RECT
        Dim left As Integer
        Dim top As Integer
        Dim right As Integer
        Dim bottom As Integer
    End Structure

    ''' <summary>
    ''' Shadows only applies through a DraderelButton reference. Setting Enabled through a Control
    ''' reference skips SetImage.
    ''' </summary>
    Public Shadows Property Enabled() As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(ByVal Value As Boolean)
            ' SetImage runs after the state change so its disabled branch picks
            ' GenerateDisabledImage.
            MyBase.Enabled = Value
            SetImage()
        End Set
    End Property

    ''' <summary>
    ''' Read by OnMouseDown and WndProc; opening a menu needs both this flag and
    ''' DropDownContextMenu, while the glyph needs only the flag.
    ''' </summary>
    Public Property DropDown() As Boolean
        Get
            Return xEnableDropDown
        End Get
        Set(ByVal Value As Boolean)
            xEnableDropDown = Value
        End Set
    End Property
    Private xEnableDropDown As Boolean = False

    Public Property DropDownContextMenu() As ContextMenu
        Get
            Return xDropDownContextMenu
        End Get
        Set(ByVal Value As ContextMenu)
            xDropDownContextMenu = Value
        End Set
    End Property
    Private xDropDownContextMenu As ContextMenu

    Public Sub New()
        ' System style hands drawing to the native button, which shows the image list; SetImage
        ' here finds ButtonImage unset and clears ImageList and Image.
        Me.FlatStyle = FlatStyle.System
        SetImage()
    End Sub

    ''' <summary>
    ''' Returns the image it is given, so a disabled button shows the same picture.
    ''' </summary>
    Public Function GenerateDisabledImage(ByVal Image As Image) As Image
        Return Image
    End Function
    Public Sub SetImage()

        ' Default margin is 1 pixel on the left and top and none on the right and bottom.
        Dim TempRect As New DraderelButton.RECT
        With TempRect
            .left = 1
            .right = 0
            .top = 1
            .bottom = 0
        End With

        SetImage(TempRect)

    End Sub

    Public Sub SetImage(ByVal Rect As DraderelButton.RECT)

        Try
            If Not ButtonImage Is Nothing Then
                ' Systems below version 5.1 jump past the native work to ExitPoint but still reach
                ' Invalidate.
                If Not IsXPorNewer() Then GoTo ExitPoint

                ' The new list is assigned before the old one is disposed, so the control never
                ' holds a disposed list.
                Dim OldImageList As ImageList = Me.ImageList
                Me.ImageList = New ImageList
                If Not OldImageList Is Nothing Then OldImageList.Dispose()
                ' The cell size equals the image size so the picture is not scaled; 32-bit depth
                ' keeps the alpha channel.
                Me.ImageList.ImageSize = ButtonImage.Size()
                Me.ImageList.ColorDepth = ColorDepth.Depth32Bit

                If Me.Enabled = False Then
                    Win32.AddImageToImageList(Me.ImageList, GenerateDisabledImage(ButtonImage))
                ElseIf Not Me.Parent Is Nothing Then
                    Win32.AddImageToImageList(Me.ImageList, ButtonImage)
                Else
                    Win32.AddImageToImageList(Me.ImageList, ButtonImage)
                End If

                Dim TempImageList As BUTTON_IMAGELIST
                With TempImageList
                    .margin = Rect
                    .uAlign = 0
                    .himl = Me.ImageList.Handle
                End With

                ' Message 5634 carries the structure by reference; himl is the handle of the list
                ' just built.
                SendMessage(Me.Handle, 5634, 0, TempImageList)

            Else
                Me.ImageList = Nothing
                Me.Image = Nothing
            End If
ExitPoint:
        Catch ex As Exception

        End Try

        ' Reached after success, after the ExitPoint jump and after a swallowed exception, so the
        ' button repaints in each case.
        Me.Invalidate()

    End Sub
    Private Function IsXPorNewer() As Boolean
        Try
            ' Versions 6.x and up return True, 5.1 and 5.2 return True, 5.0 and 4.x return False,
            ' and an error reading the version also returns False.
            If Environment.OSVersion.Version.Major >= 6 Then
                Return True
            ElseIf Environment.OSVersion.Version.Major = 5 Then
                If Environment.OSVersion.Version.Minor >= 1 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

#Region " Image Properties "
    Private xButtonImage As Image
    <DefaultValue(GetType(Image), Nothing)> _
    Public Property ButtonImage() As Image
        Get
            Return xButtonImage
        End Get
        Set(ByVal Value As Image)
            ' The setter calls SetImage so a new image, or Nothing, takes effect at once.
            xButtonImage = Value
            SetImage()
        End Set
    End Property

#End Region

#Region " Overriden Mouse Events "

    Protected Overrides Sub OnMouseDown(ByVal mevent As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(mevent)
        If DropDown = True AndAlso DropDownContextMenu Is Nothing = False Then
            ' The point is in button client coordinates; x 0 and y Height-1 put the menu's
            ' top-left corner on the bottom row of the button.
            DropDownContextMenu.Show(Me, New Point(0, Me.Height - 1))
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal mevent As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseUp(mevent)
    End Sub

#End Region
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Drawing follows the base handling of each message so the glyph lands on top of the
        ' native paint.
        MyBase.WndProc(m)

        If DropDown = True Then

            Using tmpGraphics As Graphics = Me.CreateGraphics, tmpFont As New System.Drawing.Font("Marlett", Me.Font.Size)
            ' x is Width minus 4 minus the glyph width and y centres the glyph; for example Width
            ' 75, Height 23 and a 12 by 15 glyph give x 59 and y 4.
            Dim tmpSize As SizeF = tmpGraphics.MeasureString("6", tmpFont)

            If Me.Enabled = False Then
                Using GrayBrush As SolidBrush = New SolidBrush(System.Drawing.SystemColors.GrayText)
                tmpGraphics.DrawString("6", tmpFont, GrayBrush, Me.Width - 4 - tmpSize.Width, (Me.Height - tmpSize.Height) / 2)
                End Using
            Else
                If Not Me.Parent Is Nothing Then
                    ' A disabled parent also greys the glyph, even when the button itself is
                    ' enabled.
                    If Me.Parent.Enabled = False Then
                        Using GrayBrush As SolidBrush = New SolidBrush(System.Drawing.SystemColors.GrayText)
                        tmpGraphics.DrawString("6", tmpFont, GrayBrush, Me.Width - 4 - tmpSize.Width, (Me.Height - tmpSize.Height) / 2)
                        End Using
                    Else
                        tmpGraphics.DrawString("6", tmpFont, SystemBrushes.ControlText, (Me.Width) - 4 - tmpSize.Width, (Me.Height - tmpSize.Height) / 2)
                    End If
                Else
                    tmpGraphics.DrawString("6", tmpFont, SystemBrushes.ControlText, (Me.Width) - 4 - tmpSize.Width, (Me.Height - tmpSize.Height) / 2)
                End If
            End If
            End Using

        End If
    End Sub

    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        ' Uses the shadowed Enabled; clicks made while disabled never reach Click handlers.
        If Me.Enabled = True Then
            MyBase.OnClick(e)
        End If
    End Sub

End Class
