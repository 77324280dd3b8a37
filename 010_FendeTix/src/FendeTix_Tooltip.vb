' Option sets for a balloon tooltip: the icon it shows, the side or corner it is aligned to, and
' whether its position is absolute or tracked.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Public Enum BalloonTooltipIcon
    None
    Info
    Warning
    ''' <summary>
    ''' Brackets are needed because Error is a Visual Basic keyword.
    ''' </summary>
    [Error]
End Enum

Public Enum BalloonAlignment
    TopLeft
    TopMiddle
    TopRight
    LeftMiddle
    RightMiddle
    BottomLeft
    BottomMiddle
    BottomRight
    ''' <summary>
    ''' Alias of BottomMiddle, so both names share the value 6.
    ''' </summary>
    BelowMiddle = BottomMiddle
End Enum

Public Enum BalloonPosition
    Absolute
    Track
End Enum
