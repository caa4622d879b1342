Imports System.Runtime.InteropServices

''' <summary>
''' Ansi layout with Byte character fields matches the ANSI form of TEXTMETRIC. Pass it only to ANSI
''' (A) text metric calls, because the wide form has 16-bit character fields and a different size.
''' </summary>
<StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
Public Structure TEXTMETRIC
    Dim tmHeight As Integer
    Dim tmAscent As Integer
    Dim tmDescent As Integer
    Dim tmInternalLeading As Integer
    Dim tmExternalLeading As Integer
    Dim tmAveCharWidth As Integer
    Dim tmMaxCharWidth As Integer
    Dim tmWeight As Integer
    Dim tmOverhang As Integer
    Dim tmDigitizedAspectX As Integer
    Dim tmDigitizedAspectY As Integer
    Dim tmFirstChar As Byte
    Dim tmLastChar As Byte
    Dim tmDefaultChar As Byte
    Dim tmBreakChar As Byte
    Dim tmItalic As Byte
    Dim tmUnderlined As Byte
    Dim tmStruckOut As Byte
    Dim tmPitchAndFamily As Byte
    Dim tmCharSet As Byte
End Structure

'http://winapi.freetechsecrets.com/win32/WIN32Structure_TEXTMETRIC.htm

<StructLayout(LayoutKind.Sequential)>
Public Structure KERNINGPAIR
    ''' <summary>
    ''' Two 16-bit characters and a signed amount in logical units, 8 bytes in all.
    ''' </summary>
    Dim firstChar As UInt16
    Dim lastChar As UInt16
    Dim kernAmount As Integer
End Structure

<StructLayout(LayoutKind.Sequential)>
Public Structure LOGBRUSH
    Dim style As UInt32
    Dim color As RGB
    Dim hatch As Integer
End Structure

'Structures
'--------------
<StructLayout(LayoutKind.Sequential)>
Public Structure W32POINT
    ''' <summary>
    ''' Two 32-bit ints, the native POINT layout, so arrays of it can go straight to point-array
    ''' calls.
    ''' </summary>
    Dim x, y As Integer
End Structure

<StructLayout(LayoutKind.Sequential)>
Public Structure W32SIZE
    Dim width, height As Integer
End Structure

<StructLayout(LayoutKind.Sequential)>
Public Structure PolyCurve
    Public points() As W32POINT
    Public pointFlags() As Byte
    Public numPoints As Long
End Structure

<StructLayout(LayoutKind.Sequential)>
Public Structure GCP_RESULTS_FRIENDLY
    ' Number of bytes specified by the structSize
    Dim StructSize As Integer
    ' Character buffer for output string
    Dim OutString As String
    ' Integer array with each entry specifying position
    ' in OutString that GLYPH was derived from
    Dim Ordering() As Int64
    ' Array of pixel positions 
    Dim Dx() As Integer
    ' Array of caret positions
    Dim CaretPos() As Integer
    ' Character buffer for class array
    Dim ClassStr As String
    ' Output array for glyphs if any
    Dim Glyphs() As Integer
    ' Number of array entries filled
    Dim NumGlyphs As Integer
    ' Max that could fit
    Dim MaxFit As Integer
End Structure

<StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
Public Structure POINTFX
    Dim x As FIXED
    Dim y As FIXED
End Structure

''' <summary>
''' The buffers are unmanaged pointers that the caller allocates and frees. Set StructSize to
''' Marshal.SizeOf of this structure before the call.
''' </summary>
<StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
Public Structure GCP_RESULTS
    ' Number of bytes specified by the structSize
    Dim StructSize As Integer
    ' Character buffer for output string
    Dim OutString As IntPtr
    ' Integer array with each entry specifying position
    ' in OutString that GLYPH was derived from
    Dim Ordering As IntPtr
    ' Array of pixel positions 
    Dim Dx As IntPtr
    ' Array of caret positions
    Dim CaretPos As IntPtr
    ' Character buffer for class array
    Dim ClassStr As IntPtr
    ' Output array for glyphs if any
    Dim Glyphs As IntPtr
    ' Number of array entries filled
    Dim NumGlyphs As Integer
    ' Max that could fit
    Dim MaxFit As Integer
End Structure

Public Structure TTPOLYCURVE
    Dim curveType As UInt16
    Dim numPoints As UInt16
    Dim pointArray() As POINTFX
End Structure

Public Structure GLYPHMETRICS
    Dim blackBoxX As UInt32
    Dim blackBoxY As UInt32
    Dim glyphOrigin As W32POINT
    Dim cellIncX As Int16
    Dim cellIncY As Int16
End Structure

Public Structure TTPOLYGONHEADER
    Dim contourSize As UInt32
    Dim outlineType As UInt32
    Dim startPoint As POINTFX
End Structure

''' <summary>
''' The identity transform has M11 and M22 equal to value 1, with M12 and M21 zero.
''' </summary>
Public Structure MAT2
    Dim M11 As FIXED
    Dim M12 As FIXED
    Dim M21 As FIXED
    Dim M22 As FIXED
End Structure

''' <summary>
''' 16.16 fixed point with the fraction first: value + fract / 65536. Example: 1.5 is value 1, fract
''' 32768, and -0.5 is value -1, fract 32768.
''' </summary>
Public Structure FIXED
    Dim fract As UInt16
    Dim value As Int16
End Structure
