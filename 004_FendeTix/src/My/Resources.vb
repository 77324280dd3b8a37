Namespace My.Resources
    ''' <summary>The project's images. The first commit holds none of them, so each is a blank placeholder.</summary>
    Friend Module Resources
        Friend ReadOnly Property client_16 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(16, 16)
            End Get
        End Property
    End Module
End Namespace
