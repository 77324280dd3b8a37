''' <summary>
''' Holds, for the whole application, the nine printable characters that Windows forbids in file
''' names.
''' </summary>
Public Module Utility

#Region " Public Shared Variables "

    'public shared variables
    Public RestrictedCharacters() As Char = New Char() {"\"c, "/"c, ":"c, "*"c, "?"c, ControlChars.Quote, "<"c, ">"c, "|"c}

#End Region

End Module
