''' <summary>
''' Output files read back: revisiting a finished problem, resuming an unfinished run, refusals.
''' </summary>
Public Class ResumeTests

    Private Shared Sub RoundTrip(ByVal opt As PgmOption, ByVal answer As System.Action(Of FormDriver))
        DefineTests.NewProblem(opt)
        Dim d As New FormDriver
        answer(d)
        DefineTests.AnswerReviewOk(d, Path.Combine(AppDir, "p.html"))
        d.Run(Sub()
                  DefineProblem()
                  ReviewProblem()
              End Sub)
        Dim written As List(Of String) = ProblemValues()
        Dim code As String = Problem.MyRCode
        WriteOutputFile(Problem.Outfile, True)
        AllocateProblem()
        Problem.MyRCode = String.Empty
        ReadPreviousOutputFile(Path.Combine(AppDir, "p.html"), False)
        Assert.True(IsThisPkgOutput And File2ResumeIsOk And RevisitingProblem)
        Assert.Equal(written, ProblemValues())
        Assert.Equal(code.Replace(vbCrLf, vbLf).Trim, Problem.MyRCode.Replace(vbCrLf, vbLf).Trim)
        Assert.Equal(opt, previousUserSelection)
    End Sub

    <Fact>
    Public Sub LinearProblemComesBackWithEveryValue()
        RoundTrip(PgmOption.SSizeDetermination, Sub(d) DefineTests.AnswerLinearALC(d))
    End Sub

    <Fact>
    Public Sub LogisticProblemComesBackWithEveryValue()
        RoundTrip(PgmOption.MySSizes, Sub(d) DefineTests.AnswerLogisticSeries(d))
    End Sub

    <Fact>
    Public Sub RevisitedProblemIsChangedAndRunAnew()
        DefineTests.NewProblem(PgmOption.SSizeDetermination)
        WinBUGSPath = RunTests.Stub
        Dim d As New FormDriver
        DefineTests.AnswerLinearALC(d, 1)
        DefineTests.AnswerReviewOk(d, Path.Combine(AppDir, "a.html"))
        d.Add(Of ViewOutputFiles)(Sub(f) f.Close())
        d.Run(AddressOf Dispatch)

        ReadPreviousOutputFile(Path.Combine(AppDir, "a.html"), False)
        userSelection = previousUserSelection
        DefineAllColumnTypes()
        Dim r As New FormDriver
        r.Add(Of ProblemReviewal)(Sub(f)
                                      f.MenuIndexDropDownList.Text = "Sample size criterion"
                                      f.Button4.PerformClick()
                                  End Sub)
        r.Add(Of Criterion)(Sub(f)
                                Assert.True(f.ALC.Checked)
                                Assert.Equal("0.8", f.hpdlen.Text)
                                f.hpdlen.Text = "1.2"
                                f.Compute.PerformClick()
                            End Sub)
        r.Add(Of ProblemReviewal)(Sub(f)
                                      Assert.Equal("HPD average length: 1.2", f.lblhpdf.Text)
                                      Problem.Outfile = Path.Combine(AppDir, "a2.html")
                                      f.lbloutfile.Text = Problem.Outfile
                                      f.Ok.PerformClick()
                                  End Sub)
        r.Add(Of ViewOutputFiles)(Sub(f) f.Close())
        r.Run(AddressOf Dispatch)
        Dim html As String = File.ReadAllText(Path.Combine(AppDir, "a2.html"))
        Assert.Contains("target length 1.2", html)
        Assert.Contains("Complete=True", html)
    End Sub

    <Fact>
    Public Sub RevisitedSeriesKeepsItsMedianAndSampleSizes()
        RoundTrip(PgmOption.MySSizes, Sub(d) DefineTests.AnswerLogisticSeries(d))
        Problem.OutQuantile = "0.5"
        Problem.OutputFile = Path.Combine(AppDir, "p.html")
        WriteOutputFile(Problem.OutputFile, True)
        ReadPreviousOutputFile(Problem.OutputFile, False)
        userSelection = previousUserSelection
        DefineAllColumnTypes()
        WinBUGSPath = RunTests.Stub
        Dim r As New FormDriver
        r.Add(Of ProblemReviewal)(Sub(f)
                                      f.MenuIndexDropDownList.Text = "Outcome & Sample Sizes"
                                      f.Button3.PerformClick()
                                  End Sub)
        r.Add(Of MySampleSizes)(Sub(f)
                                    Assert.True(f.medlen.Checked)
                                    f.Ok.PerformClick()
                                End Sub)
        r.Add(Of ProblemReviewal)(Sub(f) f.Button2.PerformClick())
        r.Add(Of nvalues)(Sub(f)
                              f.nbox.Text = "20"
                              f.acceptnewnvalue.PerformClick()
                              f.Ok.PerformClick()
                          End Sub)
        r.Add(Of ProblemReviewal)(Sub(f)
                                      Assert.Equal("for sample size(s): 10, 20, 40, 160", f.lblForMySSizes.Text)
                                      Problem.Outfile = Path.Combine(AppDir, "p2.html")
                                      f.lbloutfile.Text = Problem.Outfile
                                      f.Ok.PerformClick()
                                  End Sub)
        r.Add(Of ViewOutputFiles)(Sub(f) f.Close())
        r.Run(AddressOf Dispatch)
        Assert.Equal(4, RunResults.Count)
    End Sub

    <Fact>
    Public Sub RevisitedXPrecisionMatrixIsShownWhole()
        RoundTrip(PgmOption.SSizeDetermination, Sub(d) DefineTests.AnswerLinearALC(d))
        Problem.XCovMatrixDefinedThroughCovariance = False
        Problem.XPrec.x = {{8 / 7, -2 / 7}, {-2 / 7, 4 / 7}}
        Problem.OutputFile = Path.Combine(AppDir, "p.html")
        WriteOutputFile(Problem.OutputFile, True)
        ReadPreviousOutputFile(Problem.OutputFile, False)
        userSelection = previousUserSelection
        DefineAllColumnTypes()
        Dim r As New FormDriver
        r.Add(Of ProblemReviewal)(Sub(f)
                                      f.MenuIndexDropDownList.Text = "Independent data distribution"
                                      f.ChangeXDistrn.PerformClick()
                                  End Sub)
        r.Add(Of PrecisionMatrix)(Sub(f)
                                      Assert.Equal(-2 / 7, CDbl(dtXPrec.Rows(1)(1)), 10)
                                      f.Compute.PerformClick()
                                  End Sub)
        r.Add(Of ProblemReviewal)(Sub(f)
                                      Problem.Outfile = Path.Combine(AppDir, "p2.html")
                                      f.lbloutfile.Text = Problem.Outfile
                                      f.Ok.PerformClick()
                                  End Sub)
        r.Add(Of ViewOutputFiles)(Sub(f) f.Close())
        WinBUGSPath = RunTests.Stub
        r.Run(AddressOf Dispatch)
        Assert.Equal(0.5, Problem.XCov.x(0, 1), 10)
    End Sub

    <Fact>
    Public Sub UnfinishedRunGoesOnWithoutRecomputingSavedSampleSizes()
        DefineTests.NewProblem(PgmOption.MySSizes)
        WinBUGSPath = RunTests.Stub
        Dim d As New FormDriver
        DefineTests.AnswerLogisticSeries(d)
        DefineTests.AnswerReviewOk(d, Path.Combine(AppDir, "b.html"))
        d.Run(Sub()
                  DefineProblem()
                  ReviewProblem()
              End Sub)
        ' As a run stopped after its first sample size would leave it.
        Problem.OutputFile = Problem.Outfile
        RunResults = New List(Of String) From {"10 9.87654 FALSE"}
        WriteOutputFile(Problem.OutputFile, False)

        ReadPreviousOutputFile(Problem.OutputFile, False)
        Assert.True(File2ResumeIsOk)
        Assert.False(RevisitingProblem)
        userSelection = PgmOption.ResumePreviousProblem
        Dim r As New FormDriver
        r.Add(Of ViewOutputFiles)(Sub(f) f.Close())
        r.Run(AddressOf Dispatch)
        Assert.Equal({"10 9.87654 FALSE", "40", "160"}, RunResults.Select(Function(x, i) If(i = 0, x.Trim, MySplit(x)(0))))
        Assert.Contains("Complete=True", File.ReadAllText(Problem.OutputFile))
    End Sub

    <Fact>
    Public Sub ForeignOrBrokenFilesAreRefused()
        StartTests.NewAppDir()
        Dim other As String = Path.Combine(AppDir, "other.html")
        File.WriteAllText(other, "<html>just a page</html>")
        ReadPreviousOutputFile(other, False)
        Assert.False(IsThisPkgOutput)
        File.WriteAllText(other, "<!-- " & Pkg.name & " /problem" & vbLf & "Option=MySSizes" & vbLf & "-->")
        ReadPreviousOutputFile(other, False)
        Assert.True(IsThisPkgOutput)
        Assert.NotEqual("", ResumeErrorMsg)
        Assert.False(RevisitingProblem)
    End Sub

End Class
