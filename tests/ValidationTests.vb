''' <summary>
''' Validation of the Normal approximation for a problem analysed earlier.
''' </summary>
Public Class ValidationTests

    ''' <summary>
    ''' As Welcome's Run > Validation... does once the output file is chosen.
    ''' </summary>
    Private Shared Sub ChooseForValidation(ByVal file As String)
        ReadPreviousOutputFile(file, True)
        Assert.True(Problem.Complete And File2ResumeIsOk)
        Problem.OutputFile = file
        userSelection = PgmOption.ValidatePosteriorApproximation
        RevisitingProblem = False
        DefineAllColumnTypes()
    End Sub

    <Fact>
    Public Sub OptimalAndAddedSampleSizesGetHistogramsWithNormalDensities()
        DefineTests.NewProblem(PgmOption.SSizeDetermination)
        WinBUGSPath = RunTests.Stub
        Dim d As New FormDriver
        DefineTests.AnswerLinearALC(d, 1)
        DefineTests.AnswerReviewOk(d, Path.Combine(AppDir, "a.html"))
        d.Add(Of ViewOutputFiles)(Sub(f) f.Close())
        d.Run(AddressOf Dispatch)
        Dim opt As String = Problem.OptSSize
        Dim before As String = File.ReadAllText(Path.Combine(AppDir, "a.html"))

        ChooseForValidation(Path.Combine(AppDir, "a.html"))
        Dim plot As String = Path.Combine(AppDir, "a-check.eps")
        Dim v As New FormDriver
        v.Add(Of nvalues)(Sub(f)
                              Assert.Contains("n = " & opt & " was found to be optimal", f.OptSSizeNote.Text)
                              f.noteButton.PerformClick()
                              f.nbox.Text = "60"
                              f.acceptnewnvalue.PerformClick()
                              f.Ok.PerformClick()
                          End Sub)
        v.Add(Of TechSSize)(AddressOf RunTests.AnswerTechSSize)
        v.Add(Of PosteriorApproxValidation)(Sub(f)
                                                f.NRows.Text = "1"
                                                f.NCols.Text = "2"
                                                f.PreposteriorSize.Text = "3"
                                                f.PlotOutputFile.Text = plot
                                                f.Ok.PerformClick()
                                            End Sub)
        v.Add(Of ProblemReviewal)(Sub(f) f.Ok.PerformClick())
        Dim shown As ViewOutputFiles = Nothing
        v.Add(Of ViewOutputFiles)(Sub(f)
                                      shown = f
                                      f.Close()
                                  End Sub)
        v.Run(AddressOf Dispatch)
        Assert.Equal(plot, shown.PlotOutputFile.Text)
        Dim script As String = File.ReadAllText(Path.Combine(RunDir, "run.R"))
        Assert.Contains("nlist <- c(" & opt & ", 60)", script)
        Assert.Contains("mfrow <- c(1, 2)", script)
        Assert.Contains("validationsize <- 3", script)
        ' One histogram per data set (3 for each of the 2 sample sizes), two per page.
        Assert.Equal({opt & " 3 TRUE", "60 3 TRUE"}, RunResults.Select(Function(r) r.Trim))
        Assert.Equal(3, System.Text.RegularExpressions.Regex.Matches(File.ReadAllText(plot), "%%Page:").Count)
        Assert.Equal(before, File.ReadAllText(Path.Combine(AppDir, "a.html")))
    End Sub

    <Fact>
    Public Sub IncompleteOutputCannotBeValidated()
        DefineTests.NewProblem(PgmOption.MySSizes)
        Problem.nXVars = 1
        AllocateProblem()
        Problem.XVar(0).name = "x"
        Problem.OutputFile = Path.Combine(AppDir, "i.html")
        WriteOutputFile(Problem.OutputFile, False)
        ReadPreviousOutputFile(Problem.OutputFile, True)
        Assert.True(IsThisPkgOutput)
        Assert.False(Problem.Complete)
    End Sub

End Class
