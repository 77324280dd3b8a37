' Adds bitmaps to a WinForms ImageList, choosing by Windows version between a native path that
' keeps 32-bit per-pixel alpha and a managed path that reduces alpha to fully opaque or fully
' clear. The native path builds a bottom-up device-independent bitmap through BITMAPINFO and
' CreateDIBSection, copies the pixel bytes into it, and hands it to ImageList_Add. The managed
' path edits a copy with GetPixel and SetPixel. An exception on the native path falls back to the
' managed path, and an exception there adds the image unchanged.
Imports System.Runtime.InteropServices

Public Class Win32
    <StructLayout(LayoutKind.Explicit)> _
    Public Class BITMAPINFO
        ''' <summary>
        ''' Explicit offsets lay the fields out like the 40-byte Win32 BITMAPINFOHEADER, and Colors
        ''' at offset 40 is the first color-table entry after it.
        ''' </summary>
        <FieldOffset(0)> Public biSize As Integer ' Size of Me
        <FieldOffset(4)> Public biWidth As Integer ' Width
        <FieldOffset(8)> Public biHeight As Integer ' Hight
        <FieldOffset(12)> Public biPlanes As Short ' Planes
        <FieldOffset(14)> Public biBitCount As Short 'Bits per Pixel
        <FieldOffset(16)> Public biCompression As Integer 'Compression 
        <FieldOffset(20)> Public biSizeImage As Integer 'Size of Image in Bytes
        <FieldOffset(24)> Public biXPelsPerMeter As Integer 'Pixels per meter X
        <FieldOffset(28)> Public biYPelsPerMeter As Integer 'Pixels per meter Y
        <FieldOffset(32)> Public biClrUsed As Integer 'Colors Used
        <FieldOffset(36)> Public biClrImportant As Integer 'Colors Important
        <FieldOffset(40)> Public Colors As Integer 'The First Color

    End Class
    Public Const BCM_SETIMAGELIST = &H1602
    Public Const WM_KEYDOWN = &H100
    Public Const WM_PAINT = &HF
    Public Const WM_ENABLE = &HA
    Public Shared Sub AddImageToImageList(ByVal ImageList As ImageList, ByVal Image As Bitmap)
        Try
            ' Version 5.1 is Windows XP, so XP and every later release take the native path.
            If Environment.OSVersion.Version.Major > 5 OrElse (Environment.OSVersion.Version.Major = 5 And Environment.OSVersion.Version.Minor >= 1) Then
                AddImageToImageListXP(ImageList, Image)
            Else
                AddImageToImageListLegacy(ImageList, Image)
            End If
        Catch ex As Exception
            ' Any exception thrown on the native path retries with the managed path.
            AddImageToImageListLegacy(ImageList, Image)
        End Try
    End Sub
    Friend Shared Sub AddImageToImageListLegacy(ByVal ImageList As ImageList, ByVal Image As Bitmap)
        Try
            Dim NewImage As Bitmap
            ' Works on a same-size, same-format copy so the caller's bitmap is left as it is.
            NewImage = Image.Clone(New Rectangle(0, 0, Image.Width, Image.Height), Image.PixelFormat)
            Dim x, y As Integer

            For y = 0 To NewImage.Height - 1
                For x = 0 To NewImage.Width - 1
                    Dim pixel As Color = Image.GetPixel(x, y)
                    Dim ialpha As Integer = pixel.A
                    ' Thresholds alpha at 144 and keeps the RGB values, so a pixel with alpha 143
                    ' becomes fully transparent and one with 144 fully opaque.
                    If ialpha < 144 Then
                        ialpha = 0
                    Else
                        ialpha = 255
                    End If
                    pixel = Color.FromArgb(ialpha, pixel)
                    NewImage.SetPixel(x, y, pixel)
                Next x
            Next y
            ImageList.Images.Add(NewImage)
        Catch ex As Exception
            ' If cloning or per-pixel editing throws, the original image goes in unchanged.
            ImageList.Images.Add(Image)
        End Try
    End Sub
    Friend Shared Sub AddImageToImageListXP(ByVal ImageList As ImageList, ByVal Image As Bitmap)
        Dim NewImage As Bitmap
        Dim newbitmap As Bitmap
        NewImage = Image.Clone(New Rectangle(0, 0, Image.Width, Image.Height), Image.PixelFormat)
        ' Resizing to ImageSize first means the DIB created below has exactly the list's image
        ' dimensions.
        newbitmap = New Bitmap(NewImage, ImageList.ImageSize)
        Dim x, y As Integer
        ' Flips the image vertically because a DIB with positive biHeight stores its bottom row
        ' first. For a height of 16, rows 0..7 swap with rows 15..8.
        For y = 0 To newbitmap.Height / 2 - 1
            For x = 0 To newbitmap.Width - 1
                Dim a As Color = newbitmap.GetPixel(x, y)
                Dim b As Color = newbitmap.GetPixel(x, newbitmap.Height - 1 - y)
                newbitmap.SetPixel(x, newbitmap.Height - 1 - y, a)
                newbitmap.SetPixel(x, y, b)
            Next x
        Next y
        Dim bInfo As New BITMAPINFO
        bInfo.biSize = 40
        bInfo.biBitCount = 32
        bInfo.biPlanes = 1
        bInfo.biWidth = newbitmap.Width
        bInfo.biHeight = newbitmap.Height
        Dim hBitMap As IntPtr
        Dim bits As IntPtr
        ' Usage 0 is DIB_RGB_COLORS, and bits receives the address of the pixel memory the system
        ' allocates for the DIB.
        hBitMap = CreateDIBSection((New System.IntPtr(0)), bInfo, 0, bits, (New System.IntPtr(0)), 0)
        Dim bmpData As System.Drawing.Imaging.BitmapData
        bmpData = newbitmap.LockBits(New Rectangle(0, 0, newbitmap.Width, newbitmap.Height), Drawing.Imaging.ImageLockMode.ReadOnly, Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim ptr As IntPtr = bmpData.Scan0
        ' Copies Height × Stride bytes, for example 16 rows × 64 bytes = 1024 for a 16×16 image.
        ' Locking as Format32bppArgb gives the same byte order and 4-byte pixels as the 32-bit
        ' DIB.
        RtlMoveMemory(bits, ptr, newbitmap.Height * bmpData.Stride)
        newbitmap.UnlockBits(bmpData)
        ImageList_Add(ImageList.Handle, hBitMap, New System.IntPtr(0))
        ' ImageList_Add copies the bitmap into the list, so the DIB handle is released right
        ' after.
        DeleteObject(hBitMap)
    End Sub
    <System.Runtime.InteropServices.DllImportAttribute("comctl32.dll")> _
    Public Shared Function ImageList_Add( _
    ByVal hImageList As System.IntPtr, _
    ByVal hBitMap As System.IntPtr, _
    ByVal hMask As System.IntPtr) As Boolean
    End Function
    '*******************************************************************
    Declare Function CreateDIBSection Lib "gdi32.dll" (ByVal hdc As IntPtr, _
    <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStruct), [In]()> _
    ByVal pbmi As BITMAPINFO, ByVal iUsage As Int32, _
    ByRef ppvBits As IntPtr, ByVal hSection As IntPtr, _
       ByVal dwOffset As Int32) As IntPtr


    '*******************************************************************
    Declare Function RtlMoveMemory Lib "kernel32.dll" (ByVal dest As _
          System.IntPtr, ByVal source As System.IntPtr, ByVal dwcount As Integer) As Boolean

    Private Declare Function DeleteObject Lib "gdi32.dll" (ByVal hObject As IntPtr) As Boolean

   
End Class
