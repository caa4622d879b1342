''' <summary>
''' Creates a brush or takes one already made, passes it to Win32Device.SelectObject on the given
''' context, and keeps the returned original so the inherited Dispose can put it back and delete the
''' brush. The OLE, Color and RGB constructors all reduce the color to an RGB and funnel into
''' Initialize; the IntPtr constructor hands over ownership of an existing brush.
''' </summary>
Public Class AttachedBrush
    Inherits AttachedGDI

    Public Sub New(ByVal handle As IntPtr, ByVal brush As IntPtr)
        mHandle = handle
        mNewObj = brush
        mOrgObj = Win32Device.SelectObject(mHandle, mNewObj)
    End Sub

    Public Sub New(handle As IntPtr, iColor As Long)
        Dim c As Color = System.Drawing.ColorTranslator.FromOle(iColor)
        Dim tColor As RGB
        tColor.r = c.R
        tColor.g = c.G
        tColor.b = c.B
        Me.Initialize(handle, tColor)
    End Sub

    Public Sub New(ByVal handle As IntPtr, ByVal color As Color)
        Dim tColor As RGB
        tColor.r = color.R
        tColor.g = color.G
        tColor.b = color.B
        Me.Initialize(handle, tColor)
    End Sub

    Public Sub New(ByVal handle As IntPtr, ByVal color As RGB)
        Me.Initialize(handle, color)
    End Sub

    Private Sub Initialize(ByVal handle As IntPtr, ByVal color As RGB)
        mHandle = handle
        Dim tColor As RGB
        tColor.r = color.r
        tColor.g = color.g
        tColor.b = color.b
        mNewObj = Win32Brush.CreateColorBrush(tColor)
        mOrgObj = Win32Device.SelectObject(handle, mNewObj)
    End Sub
End Class
