' Base for objects that swap a GDI object into a device context and undo the swap: subclasses fill
' mHandle, mNewObj and mOrgObj, and Dispose hands mOrgObj back through SelectObject before
' deleting mNewObj.
Imports System.Drawing.Color

Public Class AttachedGDI
    Implements IDisposable

    Protected mNewObj As IntPtr = New IntPtr()
    Protected mOrgObj As IntPtr = New IntPtr()
    Protected mHandle As IntPtr = New IntPtr()

#Region "IDisposable Support"
    Private disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If Not IsNothing(mOrgObj) And Not IsNothing(mHandle) Then
                    ' Restoring first means mNewObj is no longer selected in the context when
                    ' DeleteObject runs.
                    Win32Device.SelectObject(mHandle, mOrgObj)
                End If
                mOrgObj = Nothing
                If Not IsNothing(mNewObj) Then
                    Win32Device.DeleteObject(mNewObj)
                End If
                mNewObj = Nothing
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上記の Dispose(disposing As Boolean) に入力します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
