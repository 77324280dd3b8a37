' Kinds of storage drive, numbered implicitly from Unknown at 0 to RAM at 6.
Imports System.Drawing.Drawing2D
Public Enum DriveTypes
    Unknown
    NRD
    Removable
    Local
    Network
    CD
    RAM
End Enum
