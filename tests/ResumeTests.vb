''' <summary>
''' Output files read back through Welcome's Run > Resume/repeat: revisiting a finished problem,
''' resuming an unfinished run, refusals.
''' </summary>
Public Class ResumeTests

    ''' <summary>
    ''' Defines a problem through the forms and writes it as the finished output file p.html,
    ''' changed first when asked; then forgets it. Returns its values, its R code last.
    ''' </summary>
    Public Shared Function Finished(ByVal opt As PgmOption, ByVal answer As System.Action(Of FormDriver), Optional ByVal change As System.Action = Nothing) As List(Of String)
        ' Fresh problem of the given option, with WinBUGSPath pointing at Stub before any form is
        ' driven.
        DefineTests.NewProblem(opt)
        WinBUGSPath = RunTests.Stub
        Dim d As New FormDriver
        ' answer queues the definition forms on d, and AnswerReviewOk then queues the review
        ' naming p.html as the output file.
        answer(d)
        DefineTests.AnswerReviewOk(d, Path.Combine(AppDir, "p.html"))
        ' Only definition and review are played out here; the output file is written directly
        ' below, not by a run.
        d.Run(Sub()
            DefineProblem()
            ReviewProblem()
        End Sub)
        ' change edits Problem after review and before writing, so the file can hold values the
        ' forms would not give, such as X defined through its precision matrix or OptSSize "30".
        If change IsNot Nothing Then change()
        ' True writes the file as finished; IncompleteOutputCannotBeValidated writes with False
        ' and that file is refused.
        WriteOutputFile(Problem.Outfile, True)
        ' The values are taken before the problem is cleared, so they describe exactly what p.html
        ' holds.
        Dim written As List(Of String) = Values()
        ' The in-memory problem is emptied and its R code cleared, so Assert.Equal(written, back)
        ' can only pass if reading the file back restores every value.
        AllocateProblem()
        Problem.MyRCode = String.Empty
        Return written
    End Function

    ''' <summary>
    ''' ProblemValues plus the R code, with line endings turned to LF and the text trimmed, so a
    ''' CRLF/LF change or trailing whitespace picked up in the file does not break the comparison.
    ''' </summary>
    Private Shared Function Values() As List(Of String)
        Dim l As List(Of String) = ProblemValues()
        l.Add(Problem.MyRCode.Replace(vbCrLf, vbLf).Trim)
        Return l
    End Function

    ''' <summary>
    ''' Run > Resume/repeat... on Welcome, file chosen in the dialog.
    ''' </summary>
    Private Shared Sub ResumeFrom(ByVal d As FormDriver, ByVal file As String)
        d.Add(Of Welcome)(Sub(f) f.ResumePreviousOutput.PerformClick())
        ' The file dialog answer is queued right after the click that opens it.
        d.AddFileDialog(file)
    End Sub

    <Fact>
    Public Sub RevisitedProblemIsChangedAndRunAnew()
        Dim written As List(Of String) = Finished(PgmOption.SSizeDetermination, Sub(d) DefineTests.AnswerLinearALC(d, 1))
        Dim back As List(Of String) = Nothing
        Dim shownTarget As String = Nothing
        Dim r As New FormDriver
        ResumeFrom(r, Path.Combine(AppDir, "p.html"))
        ' back is taken as soon as the review opens, which is after the read-back and before any
        ' change.
        r.Add(Of ProblemReviewal)(Sub(f)
            back = Values()
            f.MenuIndexDropDownList.Text = "Sample size criterion"
            f.Button4.PerformClick()
        End Sub)
        Dim terms As String = Nothing
        r.Add(Of Criterion)(Sub(f)
            ' hpdlen holds the target read back (0.8); the review later appends its label "HPD
            ' average length: 1.2", giving the asserted "0.8 HPD average length: 1.2".
            shownTarget = IIf(f.ALC.Checked, f.hpdlen.Text, "")
            ' A weight that is not a number, left for the next term: each term stays listed once.
            f.cbMonitorLinearCombination.Checked = True
            f.tbLinearCombinationWt.Text = "a"
            f.lbVarsList.SelectedIndex = 1
            ' Snapshot of the list and its selection; the expected "+ 0*b(x.1) | + 0*b(x.2) | 1"
            ' has two entries and keeps index 1 selected.
            terms = String.Join(" | ", f.lbVarsList.Items.Cast(Of String)) & " | " & f.lbVarsList.SelectedIndex
            f.cbMonitorLinearCombination.Checked = False
            f.hpdlen.Text = "1.2"
            f.Compute.PerformClick()
        End Sub)
        r.Add(Of ProblemReviewal)(Sub(f)
            f.MenuIndexDropDownList.Text = "Measurement error"
            f.btnChangeMeasurementError.PerformClick()
        End Sub)
        ' A second change, to measurement error, is made before the problem is accepted again.
        r.Add(Of MeasurementError)(Sub(f)
            f.rbWithMeasError.Checked = True
            f.rbExactly.Checked = True
            f.Ok.PerformClick()
        End Sub)
        ' The revisited problem is written to a2.html, so p.html stays the file read back.
        DefineTests.AnswerReviewOk(r, Path.Combine(AppDir, "a2.html"), Sub(f) shownTarget &= " " & f.lblhpdf.Text)
        r.Add(Of ViewOutputFiles)(Sub(f) f.Close())
        ' FromWelcome starts at Welcome, so ResumeFrom's menu click is the first queued step.
        r.Run(AddressOf DefineTests.FromWelcome)
        Assert.Equal(written, back)
        Assert.Equal("0.8 HPD average length: 1.2", shownTarget)
        Assert.Equal("+ 0*b(x.1) | + 0*b(x.2) | 1", terms)
        Dim html As String = File.ReadAllText(Path.Combine(AppDir, "a2.html"))
        ' The new file carries the new target and is complete, so the changed problem was run
        ' again.
        Assert.Contains("target length 1.2", html)
        Assert.Contains("Complete=True", html)
    End Sub

    <Fact>
    Public Sub RevisitedSeriesKeepsItsMedianAndSampleSizes()
        Dim written As List(Of String) = Finished(PgmOption.MySSizes, Sub(d) DefineTests.AnswerLogisticSeries(d, median:=True))
        Dim back As List(Of String) = Nothing
        Dim median As Boolean
        Dim shownSizes As String = Nothing
        Dim r As New FormDriver
        ResumeFrom(r, Path.Combine(AppDir, "p.html"))
        r.Add(Of ProblemReviewal)(Sub(f)
            back = Values()
            f.MenuIndexDropDownList.Text = "Outcome & Sample Sizes"
            f.Button3.PerformClick()
        End Sub)
        r.Add(Of MySampleSizes)(Sub(f)
            ' medlen as restored from the file; median:=True was given when it was defined.
            median = f.medlen.Checked
            f.Ok.PerformClick()
        End Sub)
        r.Add(Of ProblemReviewal)(Sub(f) f.Button2.PerformClick())
        r.Add(Of nvalues)(Sub(f)
            ' 20 is added to the series, so the review lists 10, 20, 40, 160 and four results are
            ' expected.
            f.nbox.Text = "20"
            f.acceptnewnvalue.PerformClick()
            f.Ok.PerformClick()
        End Sub)
        r.Add(Of ProblemReviewal)(Sub(f)
            f.MenuIndexDropDownList.Text = "Regression parameters / Design prior"
            f.btnChangeDesignPriorThroughIntervals.PerformClick()
        End Sub)
        r.Add(Of PrecisionMatrix)(Sub(f)
            ' The first odds ratio limit, checked after the run as LowerLimit of the first
            ' logistic beta prior interval.
            f.OddsRatio0.Text = "0.75"
            f.btnOkThroughOddsRatioIntervals.PerformClick()
        End Sub)
        DefineTests.AnswerReviewOk(r, Path.Combine(AppDir, "p2.html"), Sub(f) shownSizes = f.lblForMySSizes.Text)
        r.Add(Of ViewOutputFiles)(Sub(f) f.Close())
        r.Run(AddressOf DefineTests.FromWelcome)
        Assert.Equal(written, back)
        Assert.True(median)
        Assert.Equal("for sample size(s): 10, 20, 40, 160", shownSizes)
        Assert.Equal(4, RunResults.Count)
        Assert.Equal("0.75", Problem.DesignPrior.LogisticBetaPriorInterval(0).LowerLimit)
    End Sub

    <Fact>
    Public Sub RevisitedXPrecisionMatrixIsShownWhole()
        ' X is stored through its precision matrix rather than its covariance before the file is
        ' written.
        Finished(PgmOption.SSizeDetermination, Sub(d) DefineTests.AnswerLinearALC(d), Sub()
            Problem.XCovMatrixDefinedThroughCovariance = False
            Problem.XPrec.x = {{8 / 7, -2 / 7}, {-2 / 7, 4 / 7}}
        End Sub)
        Dim lowerCell As Double
        Dim r As New FormDriver
        ResumeFrom(r, Path.Combine(AppDir, "p.html"))
        r.Add(Of ProblemReviewal)(Sub(f)
            f.MenuIndexDropDownList.Text = "Independent data distribution"
            f.ChangeXDistrn.PerformClick()
        End Sub)
        r.Add(Of PrecisionMatrix)(Sub(f)
            ' Read as the form opens: cell (1,1) must hold -2/7, the lower off-diagonal value, so
            ' the matrix is shown whole.
            lowerCell = CDbl(dtXPrec.Rows(1)(1))
            f.Compute.PerformClick()
        End Sub)
        DefineTests.AnswerReviewOk(r, Path.Combine(AppDir, "p2.html"))
        r.Add(Of ViewOutputFiles)(Sub(f) f.Close())
        r.Run(AddressOf DefineTests.FromWelcome)
        Assert.Equal(-2 / 7, lowerCell, 10)
        ' Compute inverts the precision: det = 32/49 - 4/49 = 4/7, so the off-diagonal is
        ' (2/7)/(4/7) = 0.5 and XCov is {{1, 0.5}, {0.5, 2}}.
        Assert.Equal(0.5, Problem.XCov.x(0, 1), 10)
    End Sub

    <Fact>
    Public Sub UnfinishedRunGoesOnWithoutRecomputingSavedSampleSizes()
        DefineTests.NewProblem(PgmOption.MySSizes)
        WinBUGSPath = RunTests.Stub
        Dim out As String = Path.Combine(AppDir, "b.html")
        Dim d As New FormDriver
        DefineTests.AnswerLogisticSeries(d)
        DefineTests.AnswerReviewOk(d, out)
        d.Add(Of ViewOutputFiles)(Sub(f) f.Close())
        ' While R runs, the output file holds each result R has: what a run stopped then leaves.
        ' It is copied by another process, as the program's own file opens are exclusive.
        Dim stopped As String = Nothing
        Dim running As Boolean = True
        ' Polls every 100 ms until the run ends or a copy is caught that is a whole page holding
        ' the n = 10 result.
        Dim watch As New Threading.Thread(Sub()
            Do While running And stopped Is Nothing
                Threading.Thread.Sleep(100)
                If File.Exists(out) Then
                    Diagnostics.Process.Start("cp", out & " " & out & ".copy").WaitForExit()
                    Dim text As String = File.ReadAllText(out & ".copy")
                    ' The space after 10 keeps "Result=10 " from matching lines for 100 or 160.
                    If text.Contains("Result=10 ") And text.Contains("</html>") Then stopped = text
                End If
            Loop
        End Sub)
        watch.Start()
        d.Run(AddressOf Dispatch)
        ' Clearing running ends the loop even when no such copy was seen.
        running = False
        watch.Join()
        Assert.Contains("Complete=False", stopped)
        ' The finished file is overwritten with the stopped one, so Resume sees a run that holds
        ' only its first results.
        File.WriteAllText(out, stopped)

        Dim r As New FormDriver
        ResumeFrom(r, out)
        r.Add(Of ViewOutputFiles)(Sub(f) f.Close())
        r.Run(AddressOf DefineTests.FromWelcome)
        ' Result lines saved before the stop; Substring(7) drops "Result=".
        Dim saved As String() = stopped.Split(vbLf).Where(Function(l) l.StartsWith("Result=")).Select(Function(l) l.Substring(7).Trim).ToArray()
        ' The resumed run starts with exactly the saved results, so they were kept rather than
        ' computed again.
        Assert.Equal(saved, RunResults.Take(saved.Length).Select(Function(x) x.Trim))
        ' Sizes 10, 40 and 160 each appear once, so nothing saved was run twice.
        Assert.Equal({"10", "40", "160"}, RunResults.Select(Function(x) MySplit(x)(0)))
        Assert.Contains("Complete=True", File.ReadAllText(out))
    End Sub

    <Fact>
    Public Sub WrongForeignOrBrokenFilesAreRefused()
        StartTests.NewAppDir()
        Dim wrong As String = Path.Combine(AppDir, "out.txt")
        Dim other As String = Path.Combine(AppDir, "other.html")
        Dim broken As String = Path.Combine(AppDir, "broken.html")
        ' An empty .txt is refused as a file type, a plain html page as a file, and a header with
        ' only an option line reaches ViewOutputFiles with an error.
        File.WriteAllText(wrong, "")
        File.WriteAllText(other, "<html>just a page</html>")
        File.WriteAllText(broken, "<!-- " & Pkg.name & " /problem" & vbLf & "Option=MySSizes" & vbLf & "-->")
        Dim shownError As String = Nothing
        Dim d As New FormDriver
        ResumeFrom(d, wrong)
        d.AddMessageBox()
        ResumeFrom(d, other)
        d.AddMessageBox()
        ResumeFrom(d, broken)
        d.Add(Of ViewOutputFiles)(Sub(f)
            shownError = f.ErrorMsg.Text
            f.Close()
        End Sub)
        d.Run(AddressOf DefineTests.FromWelcome)
        ' Seen keeps message texts in order; the double space is part of the messages.
        Assert.Equal({"Invalid  file type", "Invalid  file"}, d.Seen.Where(Function(s) s.StartsWith("Invalid")))
        Assert.Contains("cannot be read back", shownError)
    End Sub

End Class
