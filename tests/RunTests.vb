''' <summary>
''' Whole runs through the program's own run: forms, R script, R, the WinBUGS stand-in (JAGS), the
''' html output file and the result window.
''' </summary>
Public Class RunTests

    ''' <summary>
    ''' Full path of WinBUGS14.exe in the stubs folder, four levels above the test binaries.
    ''' </summary>
    Public Shared ReadOnly Stub As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "WinBUGS", "WinBUGS14.exe"))

    ''' <summary>
    ''' Small MCMC and search settings typed into TechSSize.
    ''' </summary>
    Public Shared Sub AnswerTechSSize(ByVal f As TechSSize)
        ' Burn-in 200 and 400 further iterations keep each run short; n0 10, InitialStep 10, maxss
        ' 100, NLower 5 and Bisectional set the search.
        f.BurnIn.Text = "200"
        f.gibbs.Text = "400"
        f.XSize.Text = "4"
        f.WBMemoryClear.Text = "2"
        f.n0.Text = "10"
        f.InitialStep.Text = "10"
        f.maxss.Text = "100"
        f.NLower.Text = "5"
        f.Bisectional.Checked = True
        f.Compute.PerformClick()
    End Sub

    Public Shared Function Results() As List(Of Double())
        ' Each result line is split with MySplit, and its first two fields become numbers: the
        ' sample size, then the criterion value.
        Return RunResults.Select(Function(r) MySplit(r).Take(2).Select(Function(x) CDbl(x)).ToArray()).ToList()
    End Function

    <Fact>
    Public Sub LinearALCFindsTheSmallestSampleSizeMeetingTheTarget()
        DefineTests.NewProblem(PgmOption.SSizeDetermination)
        WinBUGSPath = Stub
        Dim d As New FormDriver
        DefineTests.AnswerLinearALC(d, 1)
        DefineTests.AnswerReviewOk(d, Path.Combine(AppDir, "a.html"))
        Dim shown As ViewOutputFiles = Nothing
        Dim visible As Boolean
        d.Add(Of ViewOutputFiles)(Sub(f)
            shown = f
            visible = f.lblScatterPlotSSizeSearch.Visible And f.ScatterPlotSSizeSearch.Visible And f.lblHist.Visible And f.OutcomeHist.Visible
            f.Close()
        End Sub)
        d.Run(AddressOf Dispatch)
        Assert.Equal(1.1, Problem.SigmaUnifBound(PriorType.Design, 1))
        Dim html As String = File.ReadAllText(Path.Combine(AppDir, "a.html"))
        Assert.Contains("Complete=True", html)
        ' On failure the message shows OptSSize and every result line.
        Assert.True(IsNumeric(Problem.OptSSize), Problem.OptSSize & vbLf & String.Join(vbLf, RunResults))
        Dim nOpt As Integer = CInt(Problem.OptSSize)
        Dim r As List(Of Double()) = Results()
        ' Smallest n meeting the target: with nOpt = 27, n = 27 must have length at most 0.8 and n
        ' = 26 more than 0.8.
        Assert.True(r.Any(Function(x) x(0) = nOpt AndAlso x(1) <= 0.8))
        Assert.True(r.Any(Function(x) x(0) = nOpt - 1 AndAlso x(1) > 0.8))
        Assert.Contains("Optimal sample size: n = " & nOpt, html)
        Assert.Contains("criterion met", html)
        Assert.True(visible)
        Assert.True(File.Exists(shown.ScatterPlotSSizeSearch.Text) And File.Exists(shown.OutcomeHist.Text))
        Assert.Equal("Plot of mean HPD length vs Sample size:", shown.lblScatterPlotSSizeSearch.Text)
        ' X was given by its covariance matrix: its precision is the inverse.
        Assert.Equal(-0.5 / 1.75, Problem.XPrec.x(0, 1), 10)

        ' WinBUGS's trap 060 notice stands between the links and the Exit button.
        File.WriteAllText(Path.Combine(RunDir, "wblog9.txt"), "trap 060")
        Dim apart As Boolean
        Dim e As New FormDriver
        e.Add(Of ViewOutputFiles)(Sub(f)
            ' apart needs the trap panel visible, its bottom above Ok's top, and Ok inside the
            ' client area.
            apart = f.panelTrap060.Visible And f.panelTrap060.Bottom <= f.Ok.Top And f.Ok.Bottom <= f.ClientSize.Height
            f.Close()
        End Sub)
        ' The end-of-run window is shown again directly, now that wblog9.txt in RunDir holds the
        ' notice.
        e.Run(Sub() ShowRunEnd(True, String.Empty))
        Assert.True(apart)
    End Sub

    <Fact>
    Public Sub LogisticSeriesAverageLengthFallsAsNGrows()
        DefineTests.NewProblem(PgmOption.MySSizes)
        WinBUGSPath = Stub
        Dim d As New FormDriver
        DefineTests.AnswerLogisticSeries(d)
        DefineTests.AnswerReviewOk(d, Path.Combine(AppDir, "b.html"))
        Dim shown As ViewOutputFiles = Nothing
        Dim visible As Boolean
        d.Add(Of ViewOutputFiles)(Sub(f)
            shown = f
            visible = f.lblscatterplotMySSizes.Visible And f.scatterplotMySSizes.Visible And f.lblHistMySSizes.Visible And f.OutcomeHistMySSizes.Visible
            f.Close()
        End Sub)
        d.Run(AddressOf Dispatch)
        Assert.Equal("X", Problem.MyXObject)
        Assert.True(Problem.XVar(0).WithMeasurementError)
        Assert.Equal("50", Problem.XVar(0).CenteringValue)
        Assert.True(Problem.AnalysisPrior.Defined)
        Assert.Equal(-2 / 3, DefineTests.InvertedAnalysisCell, 10)
        Dim r As List(Of Double()) = Results()
        ' One result per size of the series, in order.
        Assert.Equal({10.0, 40.0, 160.0}, r.Select(Function(x) x(0)))
        ' The average length at n = 10 exceeds that at n = 160.
        Assert.True(r(0)(1) > r(2)(1), String.Join(vbLf, RunResults))
        Dim html As String = File.ReadAllText(Path.Combine(AppDir, "b.html"))
        Assert.Contains("Complete=True", html)
        ' The R code given for X is written into the output file.
        Assert.Contains("rbinom(N, 1, 0.5)", html)
        Assert.DoesNotContain("criterion met", html)
        Assert.True(visible)
        Assert.True(File.Exists(shown.scatterplotMySSizes.Text) And File.Exists(shown.OutcomeHistMySSizes.Text))
    End Sub

    <Fact>
    Public Sub RCodeFailingDuringTheRunEndsInErrorMsgAndAnIncompleteOutput()
        DefineTests.NewProblem(PgmOption.MySSizes)
        WinBUGSPath = Stub
        Dim d As New FormDriver
        ' The check of the code runs it with N = 100, the run with the sample sizes.
        DefineTests.AnswerLogisticSeries(d, "if (N < 100) stop('sample size too small')" & vbCrLf)
        DefineTests.AnswerReviewOk(d, Path.Combine(AppDir, "b.html"))
        Dim log As String = Nothing
        d.Add(Of ErrorMsg)(Sub(f)
            log = f.logfile.Text
            f.Close()
        End Sub)
        d.Run(AddressOf Dispatch)
        ' ErrorMsg names R's log file, and R's stop message is in it.
        Assert.Contains("sample size too small", File.ReadAllText(log))
        ' The failed run leaves the output marked incomplete.
        Assert.Contains("Complete=False", File.ReadAllText(Path.Combine(AppDir, "b.html")))
    End Sub

End Class
