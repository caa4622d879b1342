''' <summary>
''' The project's data file: plain text, a first line that marks it as ours, then one value a line,
''' Name=value for a single value and Name(i,j,..)=value for each array element that is not 0,
''' False or empty. Line breaks in a text are kept as tabs.
''' </summary>
Public Module mDataFile

    Private Const Mark As String = "WoodSeismicData 1"

    ''' <summary>What the user enters: general data, deterioration, the plans of every floor, the last-page entries.</summary>
    Private ReadOnly Names() As String = {"TableCHK", "ProCHK", "HouhouCHK", "Mod_mm", "Homeinfo", "Syunkou", "Htairyoku", "FloorCount", "SRC", "Omosa", "Z", "Jiban", "Keijo", "Sekisetu", "Setsugou", "Kiso", "Yuka", "M4open", "Column", "TsY", "TsM", "TsD", "Area1",
        "Rekkado", "RekkaD", "RekkaDH", "RekkaCHK",
        "WallLine", "ColLine", "TWallLine", "OutPoint", "OutPCou", "OutArea", "OutLineCou", "WallCou", "ColCou", "TWallCou", "OutCheck", "WallCheck",
        "KinyuB", "KinyuC"}

    Private ReadOnly Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    Private Function Field(ByVal n As String) As Reflection.FieldInfo
        If Array.IndexOf(Names, n) < 0 Then Return Nothing
        Return GetType(mGlobal).GetField(n)
    End Function

    Public Sub DataWrite(ByVal path As String)
        Dim lines As New List(Of String) From {Mark}
        For Each n As String In Names
            Dim v As Object = Field(n).GetValue(Nothing)
            If TypeOf v Is Array Then
                Dim a As Array = v
                For k As Integer = 0 To a.Length - 1
                    Dim idx(a.Rank - 1) As Integer, r As Integer = k
                    For d As Integer = a.Rank - 1 To 0 Step -1
                        idx(d) = r Mod a.GetLength(d)
                        r \= a.GetLength(d)
                    Next
                    Dim s As String = Convert.ToString(a.GetValue(idx), Inv)
                    If s <> "" And s <> "0" And s <> "False" Then lines.Add(n & "(" & String.Join(",", idx) & ")=" & s.Replace(vbCr, "").Replace(vbLf, vbTab))
                Next
            Else
                lines.Add(n & "=" & Convert.ToString(v, Inv).Replace(vbCr, "").Replace(vbLf, vbTab))
            End If
        Next
        IO.File.WriteAllLines(path, lines)
    End Sub

    ''' <summary>Reads a data file; False when the file is not one of ours or is broken (the data are left as they were).</summary>
    Public Function DataRead(ByVal path As String) As Boolean
        Dim lines() As String = IO.File.ReadAllLines(path)
        If lines.Length = 0 OrElse lines(0) <> Mark Then Return False
        Try
            '1回目は全行が読めるかを確かめるだけ、2回目にデータを書き込む
            For pass As Integer = 0 To 1
                If pass = 1 Then DataClear()
                For i As Integer = 1 To lines.Length - 1
                    Dim s As String = lines(i)
                    Dim n As String = s.Substring(0, s.IndexOf("="c))
                    Dim v As String = s.Substring(n.Length + 1).Replace(vbTab, vbCrLf)
                    Dim q As Integer = n.IndexOf("("c)
                    If q < 0 Then
                        Dim x As Object = Convert.ChangeType(v, Field(n).FieldType, Inv)
                        If pass = 1 Then Field(n).SetValue(Nothing, x)
                    Else
                        Dim a As Array = Field(n.Substring(0, q)).GetValue(Nothing)
                        Dim idx() As Integer = Array.ConvertAll(n.Substring(q + 1, n.Length - q - 2).Split(","c), Function(t) CInt(t))
                        Dim x As Object = Convert.ChangeType(v, a.GetType().GetElementType(), Inv)
                        If pass = 0 Then a.GetValue(idx) Else a.SetValue(x, idx)
                    End If
                Next
            Next
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>The data of a new project.</summary>
    Public Sub DataClear()
        For Each n As String In Names
            Dim f As Reflection.FieldInfo = Field(n)
            If f.FieldType.IsArray Then
                Array.Clear(f.GetValue(Nothing), 0, f.GetValue(Nothing).Length)
            ElseIf f.FieldType.IsValueType Then
                f.SetValue(Nothing, Activator.CreateInstance(f.FieldType))
            Else
                f.SetValue(Nothing, Nothing)
            End If
        Next
        Init()
    End Sub

End Module
