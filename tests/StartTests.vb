<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The rules of the start: paths asked when missing, the temporary folder, the version notice.
''' </summary>
Public Class StartTests

    Public Shared Function NewAppDir() As String
        ' A new folder under the temp path, named by 8 characters of a GUID; paths and problem are
        ' reset before InitializeSettings uses it.
        Dim d As String = Path.Combine(Path.GetTempPath(), "ssr-tests", Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(d)
        RPath = String.Empty
        WinBUGSPath = String.Empty
        Problem = New ProblemStructure
        InitializeSettings(d)
        Return d
    End Function

    <Fact>
    Public Sub PathsAreAskedUntilSavedPathsExist()
        Dim d As String = NewAppDir()
        ReadSettings()
        ' With no saved paths, both are needed.
        Assert.True(PathsNeeded())
        Dim fakeR As String = Path.Combine(d, "R")
        File.WriteAllText(fakeR, "")
        RPath = fakeR
        WinBUGSPath = Path.Combine(d, "WinBUGS14.exe")
        SaveSettings()
        RPath = String.Empty
        ' RPath is cleared first, so the assert proves it came from the saved settings.
        ReadSettings()
        Assert.Equal(fakeR, RPath)
        ' A saved WinBUGS path whose file does not exist still asks for paths.
        Assert.True(PathsNeeded())
        File.WriteAllText(WinBUGSPath, "")
        Assert.False(PathsNeeded())
    End Sub

    <Fact>
    Public Sub TooLongTempDirFallsBackOnTheAlternateOne()
        Dim d As String = NewAppDir()
        ' A name of AltTempDir.lmax characters makes the path too long on its own.
        Dim tooLong As String = Path.Combine(d, New String("t"c, AltTempDir.lmax))
        Assert.False(SetTmpDir(tooLong))
        AltTempDir.location = Path.Combine(d, "alt")
        ' Once an alternate location is set, it is taken in place of the long path.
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
        ' Writing 99.1 to DoNotAskMeAgain silences the notice for that version.
        File.WriteAllText(Outfile.DoNotAskMeAgain, "99.1" & vbCrLf)
        Assert.False(NewerVersionToAnnounce())
        LatestVersionFile = Path.Combine(d, "missing.txt")
        ' A missing version file announces nothing.
        Assert.False(NewerVersionToAnnounce())
    End Sub

    <Fact>
    Public Sub HelpHandsTheInstructionsBesideTheProgramToTheDocumentOpener()
        Dim d As String = NewAppDir()
        ' An xdg-open that writes down what it is handed.
        Dim opened As String = Path.Combine(d, "opened.txt")
        ' A shell script that writes its first argument, with echo's newline, into opened.txt;
        ' putting d first on PATH makes it the opener found.
        File.WriteAllText(Path.Combine(d, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & opened & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & Path.Combine(d, "xdg-open")).WaitForExit()
        Dim pathBefore As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", d & ":" & pathBefore)
        Dim w As New FormDriver
        w.Add(Of Welcome)(Sub(f)
            f.ViewInstructions.PerformClick()
            f.Close()
        End Sub)
        w.Run(AddressOf DefineTests.FromWelcome)
        Environment.SetEnvironmentVariable("PATH", pathBefore)
        ' The opener may finish after Run returns: wait up to 50 × 100 ms = 5 s for the newline
        ' that ends echo's output.
        For i As Integer = 1 To 50
            If File.Exists(opened) AndAlso File.ReadAllText(opened).EndsWith(vbLf) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(InstructionsManual & vbLf, File.ReadAllText(opened))
        Assert.True(File.Exists(InstructionsManual))
    End Sub

End Class
