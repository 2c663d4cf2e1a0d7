Imports Gold_StartUpControl.workIni

Public Class IniReaderTests
    ''' <summary>
    ''' Each test gets a fresh instance, so this constructor runs before every test and deletes the
    ''' file to start from a missing one.
    ''' </summary>
    Private ReadOnly file As String = Path.Combine(Root, "reader.ini")

    Public Sub New()
        Directory.CreateDirectory(Root)
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub MissingFileKeyOrNumberGivesTheDefault()
        Dim ini As New IniReader(file)
        Assert.Equal("-?-", ini.ReadString("Stat", "AItems", "-?-"))
        Assert.Equal(214, ini.ReadInteger("GeneralP1", "PanV", 214))
        Assert.Empty(ini.GetSectionNames())
        ini.Write("General", "Opac", 80)
        ini.Write("General", "OnTop", True)
        Assert.Equal(80, ini.ReadInteger("General", "Opac", 100))
        Assert.Equal(150, ini.ReadInteger("General", "LocX", 150))
        ' OnTop was written as True, which is not an integer, so ReadInteger falls back to the
        ' default 7.
        Assert.Equal(7, ini.ReadInteger("General", "OnTop", 7))
        ' Section and key lookups ignore case, so "general"/"ONTOP" finds the True written above.
        Assert.True(CBool(ini.ReadString("general", "ONTOP", False)))
    End Sub

    <Fact>
    Public Sub SectionsAreDeletedAndEachCallReadsTheFileAfresh()
        Dim ini As New IniReader(file)
        ini.Write("a.lnk", "from", "FA")
        ini.Write("desktop.ini", "from", "FA")
        ini.Write("Tool", "from", "RA")
        ' Rewriting a key replaces the value in place, so a.lnk keeps its first position and is
        ' listed once.
        ini.Write("a.lnk", "from", "FC")
        ini.DeleteSection("desktop.ini")
        Assert.Equal({"a.lnk", "Tool"}, ini.GetSectionNames())
        Assert.Equal("FC", New IniReader(file).ReadString("a.lnk", "from", "not"))
        ' Nothing is cached: once the file is gone, the same reader sees no sections.
        IO.File.Delete(file)
        Assert.Empty(ini.GetSectionNames())
        ini.Write("b.lnk", "from", "RC")
        Assert.Equal({"b.lnk"}, ini.GetSectionNames())
    End Sub
End Class
