''' <summary>
''' GARTAFEN.INI の読み書き([セクション] と キー=値 の行からなる設定ファイル)。
''' </summary>
Public Class IniFile

    ''' <summary>
    ''' The file is reread on every get and written whole on every set, so nothing is cached and
    ''' edits made elsewhere are seen at the next call.
    ''' </summary>
    Private ReadOnly strPath As String

    Public Sub New(ByVal path As String)
        strPath = path
    End Sub

    ' キーが無いときは def、def も無いときは "" を返す
    Public Function GetIniString(ByVal section As String, ByVal key As String, Optional ByVal def As String = Nothing) As String
        Dim lines As List(Of String) = ReadLines()
        Dim i As Integer = FindKey(lines, section, key)
        If i < 0 Then
            If def Is Nothing Then Return ""
            Return def
        End If
        ' Only the first '=' splits the line, so "a = b=c" gives "b=c"; surrounding spaces are
        ' trimmed.
        Return lines(i).Substring(lines(i).IndexOf("="c) + 1).Trim()
    End Function

    ' キーがあれば書き換え、無ければセクションの末尾(セクションも無ければファイルの末尾)に加える
    Public Sub SetIniString(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As List(Of String) = ReadLines()
        Dim i As Integer = FindKey(lines, section, key)
        If i >= 0 Then
            ' The matched line is rewritten as key=value, dropping its original spacing and key
            ' case.
            lines(i) = key & "=" & value
        Else
            i = FindSection(lines, section)
            If i < 0 Then
                lines.Add("[" & section & "]")
                lines.Add(key & "=" & value)
            Else
                i += 1
                Do While i < lines.Count AndAlso Not lines(i).Trim().StartsWith("[")
                    i += 1
                Loop
                ' Stepping back over trailing blank lines puts the new key right after the
                ' section's last entry, keeping the blank line that separates it from the next
                ' section.
                Do While i > 0 AndAlso lines(i - 1).Trim() = ""
                    i -= 1
                Loop
                lines.Insert(i, key & "=" & value)
            End If
        End If
        System.IO.File.WriteAllLines(strPath, lines.ToArray())
    End Sub

    Private Function ReadLines() As List(Of String)
        ' A missing file reads as empty, so Get returns the default and Set creates the file with
        ' a new section.
        If Not System.IO.File.Exists(strPath) Then Return New List(Of String)
        Return New List(Of String)(System.IO.File.ReadAllLines(strPath))
    End Function

    Private Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            If String.Compare(lines(i).Trim(), "[" & section & "]", True) = 0 Then Return i
        Next
        Return -1
    End Function

    Private Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String) As Integer
        Dim i As Integer = FindSection(lines, section)
        If i < 0 Then Return -1
        For i = i + 1 To lines.Count - 1
            Dim s As String = lines(i).Trim()
            If s.StartsWith("[") Then Exit For
            Dim p As Integer = s.IndexOf("="c)
            ' p > 0 skips lines that begin with '='; names compare case-insensitively and the
            ' first matching line in the section wins.
            If p > 0 AndAlso String.Compare(s.Substring(0, p).Trim(), key, True) = 0 Then Return i
        Next
        Return -1
    End Function

End Class
