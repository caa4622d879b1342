' Binds two native entry points in protect.dll and wraps them. StringHolder turns an encoded
' string into plain text by asking the DLL for a key for its id and decoding with it. Each result
' is cached by token under a lock, so the native call and the decode happen once per token.
' Helpers returns the native handle of the module that holds this code.
Imports System.Runtime.InteropServices

Friend Class Module1
    ''' <summary>
    ''' The empty body is never run; calling this method calls the DLL export PSM_0 with no
    ''' arguments.
    ''' </summary>
    <DllImport("protect.dll", EntryPoint:="PSM_0", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Sub PSM_function1()
    End Sub
End Class

Friend NotInheritable Class ProtectionRuntime

    Friend NotInheritable Class StringHolder
        <DllImport("protect.dll", EntryPoint:="GetStringKey", CallingConvention:=CallingConvention.StdCall)>
        Private Shared Function GetKeyFromDll(ByVal stringId As Integer) As Integer
        End Function

        ''' <summary>
        ''' Maps each token to its decoded string, and also serves as the lock object shared by
        ''' every caller.
        ''' </summary>
        Private Shared m_table As New Hashtable

        ''' <summary>
        ''' XORs each character with the key and adds one to the key after each character. For
        ''' example, with key 5 the first code is XORed with 5 and the second with 6. The mask keeps
        ''' each result in the 0 to 65535 range that ChrW accepts. An empty input gives an empty
        ''' string.
        ''' </summary>
        Private Shared Function DecodeStr(ByVal str As String, ByVal key As Integer) As String
            Dim varChars As Char() = New Char(str.Length - 1) {}

            For i As Integer = 0 To str.Length - 1
                varChars(i) = ChrW((AscW(str(i)) Xor key) And &HFFFF)

                key += 1
            Next i

            Return New String(varChars)
        End Function

        ''' <summary>
        ''' The cache is keyed on stringToken alone, so a later call with the same token gets the
        ''' first result whatever id or source it passes.
        ''' </summary>
        Friend Shared Function GetString(ByVal stringId As Integer, ByVal stringToken As Integer, ByVal src As String) As String
            SyncLock m_table
                If m_table.ContainsKey(stringToken) Then
                    Return CType(m_table.Item(stringToken), String)
                Else
                    Dim key As Integer = GetKeyFromDll(stringId)
                    Dim varCode As String = String.Intern(DecodeStr(src, key))

                    m_table.Item(stringToken) = varCode
                    Return varCode
                End If
            End SyncLock
        End Function
    End Class

    Friend NotInheritable Class Helpers
        <DllImport("kernel32.dll", EntryPoint:="GetModuleHandleA")>
        Private Shared Function GetModuleHandleA(<MarshalAs(UnmanagedType.LPStr)> ByVal moduleName As String) As IntPtr
        End Function

        Friend Shared Function GetModuleHandle() As IntPtr
            ' Module.Name is the file name of the module that contains this method, so the handle
            ' returned is for this assembly's own file, or zero if no module is loaded under that
            ' name.
            Dim moduleName As String = System.Reflection.MethodBase.GetCurrentMethod().Module.Name
            Return GetModuleHandleA(moduleName)
        End Function
    End Class

End Class
