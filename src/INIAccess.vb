Imports System.IO
''' <summary>
''' Plain INI files: [section] and key=value lines. A missing file, section or key reads as "".
''' Sections and keys match without regard to case, as Windows' profile functions do.
''' </summary>
Module INIAccess
    ''' <summary>Full path of the program's ini (OD.INI beside the exe or the first *.ini argument).</summary>
    Public INIF As String
    ''' <summary>The user's own ini (registration and update settings).</summary>
    Public inifw As String
    ''' <summary>Folder of the report definitions (key "izpisi").</summary>
    Public iniP As String

    Public Function Getfromini(ByVal section As String, ByVal key As String, ByVal inifile As String) As String
        Return INIRead(inifile, section, key)
    End Function

    Public Function INIRead(ByVal inifile As String, ByVal section As String, ByVal key As String) As String
        Dim lines() As String = Beri(inifile)
        Dim i As Integer = NajdiSekcijo(lines, section)
        If i < 0 Then Return ""
        For j As Integer = i + 1 To lines.Length - 1
            Dim l As String = lines(j).Trim
            If l.StartsWith("[") Then Exit For
            Dim p As Integer = l.IndexOf("="c)
            If p > 0 AndAlso String.Compare(l.Substring(0, p).Trim, key, True) = 0 Then
                Return l.Substring(p + 1).Trim
            End If
        Next
        Return ""
    End Function

    Public Sub INIWrite(ByVal inifile As String, ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As New List(Of String)(Beri(inifile))
        Dim i As Integer = NajdiSekcijo(lines.ToArray, section)
        If i < 0 Then
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        Else
            Dim kam As Integer = i + 1
            For j As Integer = i + 1 To lines.Count - 1
                Dim l As String = lines(j).Trim
                If l.StartsWith("[") Then Exit For
                Dim p As Integer = l.IndexOf("="c)
                If p > 0 AndAlso String.Compare(l.Substring(0, p).Trim, key, True) = 0 Then
                    lines(j) = key & "=" & value
                    File.WriteAllLines(inifile, lines.ToArray, System.Text.Encoding.Default)
                    Exit Sub
                End If
                If l <> "" Then kam = j + 1
            Next
            lines.Insert(kam, key & "=" & value)
        End If
        Dim dir As String = Path.GetDirectoryName(inifile)
        If dir <> "" AndAlso Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
        File.WriteAllLines(inifile, lines.ToArray, System.Text.Encoding.Default)
    End Sub

    Private Function Beri(ByVal inifile As String) As String()
        If String.IsNullOrEmpty(inifile) OrElse Not File.Exists(inifile) Then Return New String() {}
        Return File.ReadAllLines(inifile, System.Text.Encoding.Default)
    End Function

    Private Function NajdiSekcijo(ByVal lines() As String, ByVal section As String) As Integer
        For i As Integer = 0 To lines.Length - 1
            If String.Compare(lines(i).Trim, "[" & section & "]", True) = 0 Then Return i
        Next
        Return -1
    End Function
End Module
