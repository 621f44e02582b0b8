Imports Gold_TimeOff.workIni

Public Class IniReaderTests

    <Fact>
    Public Sub ReadsDefaultsWritesReadsBackListsAndDeletes()
        ' A fixed file in the temp folder, deleted first, so each run starts from a file that does
        ' not exist.
        Dim file As String = Path.Combine(Path.GetTempPath(), "gto-ini-test.ini")
        IO.File.Delete(file)
        Dim ini As New IniReader(file)
        ' A missing file reads as empty.
        Assert.Equal("x", ini.ReadString("General", "GrStyle", "x"))
        ' A default of Nothing comes back as Nothing, so the reader passes the caller's default
        ' through untouched.
        Assert.Null(ini.ReadString("General", "GrStyle", Nothing))
        Assert.Equal(100, ini.ReadInteger("General", "Opac", 100))
        Assert.True(ini.ReadBoolean("General", "OnTask", True))
        Assert.Empty(ini.GetSectionNames())

        ini.Write("General", "LocX", 40)
        ini.Write("General", "GrStyle", "2010 Black")
        ini.Write("Úloha 1", "Akce", "Vypnout")
        ' Writing Nothing stores an empty value, not a missing key: the read below gives "" rather
        ' than its default.
        ini.Write("Úloha 1", "Upř1", Nothing)
        ini.Write("General", "OnTop", "True")
        ' A second write to the same key replaces the value: 40 becomes 41 and no second LocX
        ' appears.
        ini.Write("General", "LocX", 41)
        Assert.Equal(41, ini.ReadInteger("General", "LocX", 0))
        Assert.Equal("2010 Black", ini.ReadString("General", "GrStyle", ""))
        Assert.True(ini.ReadBoolean("General", "OnTop", False))
        Assert.Equal("", ini.ReadString("Úloha 1", "Upř1", "default"))
        ' A missing section or key, or a value of the wrong kind, gives the default.
        Assert.Equal("KO", ini.ReadString("Úloha 2", "Akce", "KO"))
        Assert.Equal("KO", ini.ReadString("Úloha 1", "Podmínka", "KO"))
        ' "2010 Black" is not a number, so the integer read falls back to 7.
        Assert.Equal(7, ini.ReadInteger("General", "GrStyle", 7))
        ' Section names come back in the order they were first written.
        Assert.Equal({"General", "Úloha 1"}, ini.GetSectionNames())

        ini.DeleteSection("General")
        Assert.Equal({"Úloha 1"}, ini.GetSectionNames())
        Assert.Equal(0, ini.ReadInteger("General", "LocX", 0))
        ' A fresh reader on the same file still finds the data, so every Write reached the file
        ' itself and not only memory.
        Assert.Equal("Vypnout", New IniReader(file).ReadString("Úloha 1", "Akce", ""))
    End Sub

End Class
