Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal

Public Module Win32Bitmap
    ''' <summary>
    ''' Matches the native BITMAP layout. bmType must be 0, and bmWidthBytes must be even because
    ''' rows are padded to 16 bits. Example: 10 pixels at 1 bit per pixel is 10 bits, stored as 2
    ''' bytes per row.
    ''' </summary>
    Public Structure W32BITMAP
        ' Standard header data
        Dim bmType As Int32
        ' Width of the bitmap in pixels
        Dim bmWidth As Int32
        ' Height of the bitmap in pixels
        Dim bmHeight As Int32
        ' Number of bytes for each row of pixels
        Dim bmWidthBytes As Int32
        ' Number of color planes
        Dim bmPlanes As Int16
        ' Number of bits per pixel
        Dim bmBitsPixel As Int16
        ' Pointer to the bitmap array
        Dim bmBits As IntPtr
    End Structure

    ''' <summary>
    ''' Rows in bits use the same 16-bit padding. The handle is zero on failure and must be released
    ''' with DeleteObject.
    ''' </summary>
    Declare Function CreateBitmap Lib "gdi32.dll" (ByVal width As Integer, ByVal height As Integer, _
        ByVal numPlanes As UInt32, ByVal bitsPerPixel As UInt32, ByVal bits() As Byte) As IntPtr

    ''' <summary>
    ''' bmBits must point to pixel data laid out as the other fields describe, or be zero.
    ''' </summary>
    Declare Function CreateBitmapIndirect Lib "gdi32.dll" (ByRef bm As W32BITMAP) As IntPtr

    ''' <summary>
    ''' Pass the window or printer DC, not a memory DC. A new memory DC holds a 1 by 1 monochrome
    ''' bitmap, so the result would be monochrome.
    ''' </summary>
    Declare Function CreateCompatibleBitmap Lib "gdi32.dll" (ByVal hDC As IntPtr, _
        ByVal width As Integer, ByVal height As Integer) As IntPtr

    ''' <summary>
    ''' Looks up an ANSI resource name in the given module and returns zero when no such resource
    ''' exists.
    ''' </summary>
    Declare Function LoadBitmap Lib "user32.dll" Alias "LoadBitmapA" _
         (ByVal hInstance As IntPtr, ByVal bitmapName As String) As IntPtr

    ''' <summary>
    ''' A flag for CreateDIBitmap that makes it fill the new bitmap from the supplied bits.
    ''' </summary>
    Public Const CBM_INIT = 4

#Region " Win32 BitmapInfo Collection of Supports_[dependencies] "
    Public Enum BmpInfoCompression
        BI_RGB = 0
        BI_RLE8 = 1
        BI_RLE4 = 2
        BI_BITFIELDS = 3
        ''' <summary>
        ''' BI_JPEG and BI_PNG pass compressed data through to devices that accept it, such as some
        ''' printers. They are not for screen DIBs.
        ''' </summary>
        BI_JPEG = 4
        BI_PNG = 5
    End Enum


    ' 40-byte bitmap information header for versions 3 through 5
    Public Structure W32BITMAPINFOHEADER
        ' Must be count of bytes in this structure, must be set to 40
        Dim biSize As UInt32
        ' Width of the BMP
        Dim biWidth As Int32
        ' Height of the BMP
        Dim biHeight As Int32
        ' Must be set to 1
        Dim biPlanes As UInt16
        ' Color bit depth
        Dim biBitCount As UInt16
        ' Compression mode
        Dim biCompression As BmpInfoCompression
        ' Size of image data if compressed, can be 0
        Dim biSizeImage As UInt32
        ' Pixels per meter, horizontal, usually 0
        Dim biXPelsPerMeter As Int32
        ' Pixels per meter, vertical, usually 0
        Dim biYPelsPerMeter As Int32
        ' Count of the palette, 0 tells to use biBitCount
        Dim biClrUsed As UInt32
        ' Count of important colors, 0 means all
        Dim biClrImportant As UInt32
    End Structure

    ''' <summary>
    ''' The header is 3*4 + 2*2 + 6*4 = 40 bytes. A positive biHeight means rows run bottom-up and a
    ''' negative one means top-down. Uncompressed rows are padded to 32 bits: 100 pixels at 24 bpp
    ''' is ((2400 + 31) \ 32) * 4 = 300 bytes per row.
    ''' </summary>
    Public Structure W32BITMAPINFO
        ' Header
        Public bmiHeader As W32BITMAPINFOHEADER
        ' Color table described by an array of RGBQUAD, optional
        Public bmiColors As IntPtr
        ' Similar data can be at the end of the W32BITMAPINFOHEADER struct
    End Structure

    ''' <summary>
    ''' The V4 fields plus intent, profile offset, profile size and reserved, 4 bytes each, so
    ''' bV5Size is 108 + 16 = 124.
    ''' </summary>
    Public Structure W32BITMAPV5HEADER
        ' Size of the V5 header in bytes
        Dim bV5Size As UInt32
        ' Width of the bitmap in pixels
        Dim bV5Width As Int32
        ' Height of the bitmap in pixels
        Dim bV5Height As Int32
        ' Must be set to 1
        Dim bV5Planes As UInt16
        ' Color bit depth
        Dim bV5BitCount As UInt16
        ' Compression mode
        Dim bV5Compression As UInt32
        ' Size of image data if compressed, can be 0
        Dim bV5SizeImage As UInt32
        ' number of pixels per meter on the x-axis (horizontal) for the target display device
        Dim bV5XPelsPerMeter As Int32
        ' number of pixels per meter on the y-axis (vertical) for the target display device
        Dim bV5YPelsPerMeter As Int32
        ' number of indexes in the color table used to determine the colors of the bitmap
        Dim bV5ClrUsed As UInt32
        ' number of color indexes that are considered important for displaying the bitmap
        Dim bV5ClrImportant As UInt32
        ' bit mask for red channel, only if bV5Compression is set to BI_BITFIELDS
        Dim bV5RedMask As UInt32
        ' bit mask for green channel, only if bV5Compression is set to BI_BITFIELDS
        Dim bV5GreenMask As UInt32
        ' bit mask for blue channel, only if bV5Compression is set to BI_BITFIELDS
        Dim bV5BlueMask As UInt32
        ' bit mask for alpha channel
        Dim bV5AlphaMask As UInt32
        ' color space of the DIB
        Dim bV5CSType As UInt32
        ' x,y and z coordinates of the three colors that correspond to the red, green, and blue endpoints for the logical color space associated with the bitmap
        Dim bV5Endpoints As CIEXYZTRIPLE
        ' specifies the gamma value for the red scale of the logical color space associated with the bitmap
        Dim bV5GammaRed As UInt32
        ' specifies the gamma value for the green scale of the logical color space associated with the bitmap
        Dim bV5GammaGreen As UInt32
        ' specifies the gamma value for the blue scale of the logical color space associated with the bitmap
        Dim bV5GammaBlue As UInt32
        ' rendering intent for bitmap
        Dim bV5Intent As UInt32
        ' specifies the offset (in bytes) from the beginning of the W32BitmapV5Info structure to the color profile data. This member is only valid if the bitmap uses a color profile.
        Dim bV5ProfileData As UInt32
        ' specifies the size, in bytes, of the embedded color profile data. This member is only valid if the bitmap uses a color profile.
        Dim bV5ProfileSize As UInt32
        ' reserved and should be set to zero.
        Dim bV5Reserved As UInt32
    End Structure

    Public Structure W32BITMAPV5INFO
        ' Header
        Public bmiHeader As W32BITMAPV5HEADER
        ' Color table described by an array of RGBQUAD, optional
        Public bmiColors As IntPtr
        ' Similar data can be at the end of the W32BITMAPV5HEADER struct
    End Structure


    ''' <summary>
    ''' The 40-byte header plus four masks (16), CSType (4), endpoints (36) and three gammas (12)
    ''' comes to 108 bytes.
    ''' </summary>
    Public Structure W32BITMAPV4HEADER
        ' For identity and size of V4 Bitmap, 108 bytes, must be set to 108
        Dim bV4Size As UInt32
        ' Width of the bitmap in pixels
        Dim bV4Width As Int32
        ' Height of the bitmap in pixels
        Dim bV4Height As Int32
        ' Must be set to 1
        Dim bV4Planes As Int16
        ' Color bit depth
        Dim bV4BitCount As UInt16
        ' Compression mode
        Dim bV4V4Compression As UInt32
        ' Size of image data if compressed, can be 0
        Dim bV4SizeImage As UInt32
        ' number of pixels per meter on the x-axis (horizontal) for the target display device
        Dim bV4XPelsPerMeter As Int32
        ' number of pixels per meter on the y-axis (vertical) for the target display device
        Dim bV4YPelsPerMeter As Int32
        ' number of indexes in the color table used to determine the colors of the bitmap
        Dim bV4ClrUsed As UInt32
        ' number of color indexes that are considered important for displaying the bitmap
        Dim bV4ClrImportant As UInt32
        ' bit mask for red channel, only if bV4V4Compression is set to BI_BITFIELDS
        Dim bV4RedMask As UInt32
        ' bit mask for green channel, only if bV4V4Compression is set to BI_BITFIELDS
        Dim bV4GreenMask As UInt32
        ' bit mask for blue channel, only if bV4V4Compression is set to BI_BITFIELDS
        Dim bV4BlueMask As UInt32
        ' bit mask for alpha channel
        Dim bV4AlphaMask As UInt32
        ' color space of the DIB
        Dim bV4CSType As UInt32
        ' x,y and z coordinates of the three colors that correspond to the red, green, and blue endpoints for the logical color space associated with the bitmap
        Dim bV4Endpoints As CIEXYZTRIPLE
        ' specifies the gamma value for the red scale of the logical color space associated with the bitmap
        Dim bV4GammaRed As UInt32
        ' specifies the gamma value for the green scale of the logical color space associated with the bitmap
        Dim bV4GammaGreen As UInt32
        ' specifies the gamma value for the blue scale of the logical color space associated with the bitmap
        Dim bV4GammaBlue As UInt32
    End Structure

    Public Structure W32BITMAPV4INFO
        ' Header
        Public bmiHeader As W32BITMAPV4HEADER
        ' Color table described by an array of RGBQUAD, optional
        Public bmiColors As IntPtr
        ' Similar data can be at the end of the W32BITMAPV4HEADER struct
    End Structure

    ''' <summary>
    ''' Three CIEXYZ values of 12 bytes each, 36 bytes in all.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Structure CIEXYZTRIPLE
        Public ciexyzRed As CIEXYZ
        Public ciexyzGreen As CIEXYZ
        Public ciexyzBlue As CIEXYZ
    End Structure


    ' CIE XYZ values
    <StructLayout(LayoutKind.Sequential)>
    Public Structure CIEXYZ
        ' x, y, z coordinates
        Public ciexyzX As UInt32
        ''' <summary>
        ''' Each component is FXPT2DOT30 fixed point with 2 integer bits and 30 fraction bits, so
        ''' 1.0 is &amp;H40000000.
        ''' </summary>
        Public ciexyzY As UInt32
        Public ciexyzZ As UInt32
    End Structure

    ' Red-green-blue-quartet
    <StructLayout(LayoutKind.Sequential)>
    Public Structure RGBQUAD
        ' Intensities of blue, green, red, alpha
        Public rgbBlue As Byte
        ''' <summary>
        ''' The order blue, green, red, reserved matches a 32-bpp DIB pixel in memory. rgbReserved
        ''' must be 0 in color tables.
        ''' </summary>
        Public rgbGreen As Byte
        Public rgbRed As Byte
        Public rgbReserved As Byte
    End Structure

    ' These are for the Usage param used in all of the
    ' create object calls.
    Public Enum DIBColorType
        ''' <summary>
        ''' DIB_PAL_COLORS makes the color table hold 16-bit indices into the DC's selected palette
        ''' instead of RGBQUAD values.
        ''' </summary>
        DIB_PAL_COLORS = 1
        DIB_RGB_COLORS = 0
    End Enum

#End Region


#Region " Win32 BitBLT, Windows, Opacity "
    ' Raster Operation ternary code that specifies how the color data should be combined
    Public Enum RasterOperation
        ''' <summary>
        ''' Ternary codes: the high word is the result table for the source, pattern and destination
        ''' bits, and the low word encodes the operation. Example: SRCCOPY &amp;HCC0020 carries
        ''' &amp;HCC, the source column itself.
        ''' </summary>
        BLACKNESS = &H42                 ' Fills the destination rectangle using the color associated with index 0 in the physical palette. (This color is black for the default physical palette.)
        DSTINVERT = &H550009             ' Inverts the destination rectangle.
        MERGECOPY = &HC000CA             ' Merges the colors of the source rectangle with the brush currently selected in hdcDest, by using the Boolean AND operator.
        MERGEPAINT = &HBB0226            ' Merges the colors of the inverted source rectangle with the colors of the destination rectangle by using the Boolean OR operator.
        NOTSRCCOPY = &H330008            ' Copies the inverted source rectangle to the destination.
        NOTSRCERASE = &H1100A6           ' Combines the colors of the source and destination rectangles by using the Boolean OR operator and then inverts the resultant color.
        PATCOPY = &HF00021               ' Copies the brush currently selected in hdcDest, into the destination bitmap.
        PATINVERT = &H5A0049             ' Combines the colors of the brush currently selected in hdcDest, with the colors of the inverted source rectangle by using the Boolean XOR operator.
        PATPAINT = &HFB0A09              ' Combines the colors of the brush currently selected in hdcDest, with the colors of the inverted source rectangle by using the Boolean OR operator.
        SRCAND = &H8800C6                ' Combines the colors of the source and destination rectangles by using the Boolean AND operator.
        SRCCOPY = &HCC0020               ' Copies the source rectangle directly to the destination rectangle.
        SRCERASE = &H440328              ' Combines the inverted colors of the destination rectangle with the colors of the source rectangle by using the Boolean AND operator.
        SRCINVERT = &H660046             ' Combines the colors of the source and destination rectangles by using the Boolean XOR operator.
        SRCPAINT = &HEE0086              ' Combines the colors of the source and destination rectangles by using the Boolean OR operator.
        WHITENESS = &HFF0062             ' Fills the destination rectangle using the color associated with index 1 in the physical palette. (This color is white for the default physical palette.)
    End Enum


    ' Selects the blend operation. Currently, the only source and destination blend operation is AC_SRC_OVER.
    Public Enum AlphaOperation As Byte
        AC_SRC_OVER = 0
    End Enum

    ' Selects the alpha format. Currently, the only alpha format is AC_SRC_ALPHA.
    Public Enum AlphaFormat As Byte
        AC_SRC_ALPHA = 1
    End Enum

    ' The BLENDFUNCTION structure controls blending by specifying the blending functions for source and destination bitmaps.
    Public Structure BLENDFUNCTION
        ''' <summary>
        ''' Four bytes passed by value, and blendFlags must be 0. A sourceConstantAlpha of 255
        ''' applies only per-pixel alpha. With AC_SRC_ALPHA the source must be 32-bpp with
        ''' premultiplied color: half-opaque red is R 128, A 128.
        ''' </summary>
        Dim blendOp As AlphaOperation
        Dim blendFlags As Byte
        Dim sourceConstantAlpha As Byte
        Dim alphaFormat As AlphaFormat
    End Structure

    ' Display a bitmap on the destination device context using the specified raster operation.
    Public Declare Function BitBlt Lib "gdi32.dll" _
    (ByVal TargetHDC As IntPtr, ByVal TargetX As Integer, ByVal TargetY As Integer, _
    ByVal TargetWidth As Integer, ByVal TargetHeight As Integer, ByVal SourceHDC As IntPtr, _
    ByVal SourceX As Integer, ByVal SourceY As Integer, ByVal rasterOp As RasterOperation) As Boolean

    'Display a bitmap with alpha (transparency) values on the destination device context. 
    'The hdcDest parameter must be a memory device context returned by the CreateCompatibleDC function
    Public Declare Function AlphaBlend Lib "Msimg32.dll." _
    (ByVal TargetHDC As IntPtr, ByVal TargetX As Integer, ByVal TargetY As Integer, _
     ByVal TargetWidth As Integer, ByVal TargetHeight As Integer, ByVal SourceHDC As IntPtr, _
     ByVal SourceX As Integer, ByVal SourceY As Integer, ByVal SourceWidth As Integer, ByVal SourceHeight As Integer, _
     ByVal blendFN As BLENDFUNCTION) As Boolean
#End Region

End Module
