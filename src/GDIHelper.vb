''' <summary>
''' Gives a Win32 device context for one drawing pass on a PictureBoxHelper's PictureBox, first
''' creating a Bitmap of the box's Width and Height if it has no image. In R2_NOTXORPEN mode the
''' context comes from the window itself, so output is not kept in the bitmap; in every other mode
''' it draws into the bitmap. Dispose releases the HDC and, only in R2_COPYPEN mode, reassigns the
''' bitmap to Image so the box shows the result. LenB counts Shift_JIS bytes, and GDIConst names the
''' fill styles.
''' </summary>
Public Class GDIHelper
    Implements IDisposable

    Public _Hdc As IntPtr = IntPtr.Zero

    Private mSource As PictureBoxHelper
    Private mBitmap As Bitmap
    Private mGraphic As Graphics
    Public ReadOnly Property Hdc As Integer
        Get
            Return Me._Hdc
        End Get
    End Property

    Public Sub New(src As PictureBoxHelper)
        mSource = src

        Dim p As PictureBox = mSource.PictureBox

        If IsNothing(mSource.PictureBox.Image) Then
            Using g As Graphics = Graphics.FromHwnd(p.Handle)
                mSource.PictureBox.Image = New Bitmap(mSource.PictureBox.Width, mSource.PictureBox.Height, g)
            End Using
        End If
        mBitmap = CType(mSource.PictureBox.Image, Bitmap)
        If src.DrawMode = BinaryRasterOpMode.R2_NOTXORPEN Then
            mGraphic = Graphics.FromHwnd(p.Handle)
        Else
            mGraphic = Graphics.FromImage(mBitmap)
        End If
        _Hdc = mGraphic.GetHdc
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If Not IsNothing(mGraphic) Then
                    mGraphic.ReleaseHdc(_Hdc)
                    mGraphic.Dispose()
                    mGraphic = Nothing
                End If
                If (mSource.DrawMode = BinaryRasterOpMode.R2_COPYPEN) Then 'vbCopyPen
                    mSource.PictureBox.Image = mBitmap
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能パターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    Public Shared Function LenB(stTarget As String) As Integer
        Dim stRet As String = CStr(IIf(String.IsNullOrEmpty(stTarget), "", stTarget))
        ' Null or empty gives 0; ASCII characters count one byte each, so "abc" returns 3.
        Return System.Text.Encoding.GetEncoding("shift_jis").GetByteCount(stRet)
    End Function

End Class
Public Class GDIConst
    Public Enum FillStyleType
        vbFSSolid
        vbFSTransparent
    End Enum

End Class
