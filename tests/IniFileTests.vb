''' <summary>
''' Checks IniFile against temporary files. Reading a missing key, section or file gives an empty
''' string, and writing to a missing file creates it. SetIniString rewrites an existing key where it
''' stands and puts a new key at the end of its own section, before the blank line that precedes the
''' next section.
''' </summary>
Public Class IniFileTests

    ''' <summary>
    ''' GetTempFileName creates an empty file with a unique name, and the text is written over it.
    ''' </summary>
    Private Function TempIni(ByVal text As String) As String
        Dim path As String = System.IO.Path.GetTempFileName()
        System.IO.File.WriteAllText(path, text)
        Return path
    End Function

    <Fact>
    Public Sub MissingKeyOrSectionGivesEmptyText()
        ' Lines end in LF alone, so the reader must accept LF-only files.
        Dim ini As New IniFile(TempIni("[A]" & vbLf & "X=1" & vbLf))
        Assert.Equal("1", ini.GetIniString("A", "X", Nothing))
        Assert.Equal("", ini.GetIniString("A", "Y", Nothing))
        Assert.Equal("", ini.GetIniString("B", "X"))
    End Sub

    <Fact>
    Public Sub MissingFileReadsEmptyAndIsCreatedOnWrite()
        Dim path As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".ini")
        Dim ini As New IniFile(path)
        Assert.Equal("", ini.GetIniString("A", "X", Nothing))
        ' An Integer is passed and read back as the text -10000 through a fresh IniFile, which
        ' shows the value reached the file.
        ini.SetIniString("A", "X", -10000)
        Assert.Equal("-10000", New IniFile(path).GetIniString("A", "X", Nothing))
    End Sub

    <Fact>
    Public Sub KeyIsRewrittenInPlaceAndNewKeyStaysInItsSection()
        Dim path As String = TempIni("[A]" & vbLf & "X=1" & vbLf & "Y=2" & vbLf & vbLf & "[B]" & vbLf & "X=3" & vbLf)
        Dim ini As New IniFile(path)
        ini.SetIniString("A", "X", "9")
        ini.SetIniString("A", "Z", "4")
        Assert.Equal(New String() {"[A]", "X=9", "Y=2", "Z=4", "", "[B]", "X=3"}, System.IO.File.ReadAllLines(path))
    End Sub

End Class
