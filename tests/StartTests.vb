<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The rules of the start: paths asked when missing, the temporary folder, the version notice.
''' </summary>
Public Class StartTests

    Public Shared Function NewAppDir() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "ssr-tests", Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(d)
        RPath = String.Empty
        WinBUGSPath = String.Empty
        InitializeSettings(d)
        Return d
    End Function

    <Fact>
    Public Sub PathsAreAskedUntilSavedPathsExist()
        Dim d As String = NewAppDir()
        ReadSettings()
        Assert.True(PathsNeeded())
        Dim fakeR As String = Path.Combine(d, "R")
        File.WriteAllText(fakeR, "")
        RPath = fakeR
        WinBUGSPath = Path.Combine(d, "WinBUGS14.exe")
        SaveSettings()
        RPath = String.Empty
        ReadSettings()
        Assert.Equal(fakeR, RPath)
        Assert.True(PathsNeeded())
        File.WriteAllText(WinBUGSPath, "")
        Assert.False(PathsNeeded())
    End Sub

    <Fact>
    Public Sub TooLongTempDirFallsBackOnTheAlternateOne()
        Dim d As String = NewAppDir()
        Dim tooLong As String = Path.Combine(d, New String("t"c, AltTempDir.lmax))
        Assert.False(SetTmpDir(tooLong))
        AltTempDir.location = Path.Combine(d, "alt")
        Assert.True(SetTmpDir(tooLong))
        Assert.Equal(AltTempDir.location, TmpDir)
    End Sub

    <Fact>
    Public Sub NewerVersionIsAnnouncedUnlessDoNotAskAgain()
        Dim d As String = NewAppDir()
        LatestVersionFile = Path.Combine(d, "latest.txt")
        File.WriteAllText(LatestVersionFile, Pkg.CurrentVersion & vbCrLf)
        Assert.False(NewerVersionToAnnounce())
        File.WriteAllText(LatestVersionFile, "99.1" & vbCrLf)
        Assert.True(NewerVersionToAnnounce())
        Assert.Equal("99.1", MoreRecentVersion)
        File.WriteAllText(Outfile.DoNotAskMeAgain, "99.1" & vbCrLf)
        Assert.False(NewerVersionToAnnounce())
        LatestVersionFile = Path.Combine(d, "missing.txt")
        Assert.False(NewerVersionToAnnounce())
    End Sub

    <Fact>
    Public Sub NumericEntryRules()
        ItalianStyle = False
        Assert.True(ForbiddenDecimalCharacter("0,5"))
        Assert.True(ForbiddenDecimalCharacter("1", "2,5"))
        Assert.False(ForbiddenDecimalCharacter("0.5", "2"))
        ItalianStyle = True
        Assert.True(ForbiddenDecimalCharacter("0.5"))
        ItalianStyle = False
        Assert.True(IsIntegerStr("40"))
        Assert.False(IsIntegerStr("4.5"))
        Assert.False(IsIntegerStr("x"))
    End Sub

    <Fact>
    Public Sub SampleSizeListSeparators()
        Assert.Equal("50, 100, 200", MySeparatedList("50 100  200"))
        Assert.Equal("50 100 200", NoSep("50, 100, 200"))
        Assert.Equal(3, nTokens(" 1  2 3 "))
        Dim a() As Integer = {300, 50, 100, 0}
        MySort(a, 2, False)
        Assert.Equal(New Integer() {50, 100, 300, 0}, a)
    End Sub

End Class
