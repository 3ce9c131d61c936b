''' <summary>
''' Validation of the Normal approximation for a problem analysed earlier, chosen through Welcome's
''' Run > Validation of Normal approximation...
''' </summary>
Public Class ValidationTests

    Private Shared Sub ValidationOf(ByVal d As FormDriver, ByVal file As String)
        d.Add(Of Welcome)(Sub(f) f.mnuValidatePosteriorNormalApproximation.PerformClick())
        d.AddFileDialog(file)
    End Sub

    <Fact>
    Public Sub OptimalAndAddedSampleSizesGetHistogramsWithNormalDensities()
        ' OptSSize "30" is written into p.html, so validation offers n = 30 as the optimum.
        ResumeTests.Finished(PgmOption.SSizeDetermination, Sub(d) DefineTests.AnswerLinearALC(d, 1), Sub() Problem.OptSSize = "30")
        Dim before As String = File.ReadAllText(Path.Combine(AppDir, "p.html"))

        Dim plot As String = Path.Combine(AppDir, "p-check.eps")
        Dim note As String = Nothing
        Dim shownPlot As String = Nothing
        Dim v As New FormDriver
        ValidationOf(v, Path.Combine(AppDir, "p.html"))
        v.Add(Of nvalues)(Sub(f)
            note = f.OptSSizeNote.Text
            f.noteButton.PerformClick()
            ' 60 is added to the optimal 30.
            f.nbox.Text = "60"
            f.acceptnewnvalue.PerformClick()
            f.Ok.PerformClick()
        End Sub)
        v.Add(Of TechSSize)(AddressOf RunTests.AnswerTechSSize)
        v.Add(Of PosteriorApproxValidation)(Sub(f)
            ' Plots in a 1 × 2 grid with 3 data sets per sample size.
            f.NRows.Text = "1"
            f.NCols.Text = "2"
            f.PreposteriorSize.Text = "3"
            f.PlotOutputFile.Text = plot
            f.Ok.PerformClick()
        End Sub)
        v.Add(Of ProblemReviewal)(Sub(f) f.Ok.PerformClick())
        v.Add(Of ViewOutputFiles)(Sub(f)
            shownPlot = f.PlotOutputFile.Text
            f.Close()
        End Sub)
        v.Run(AddressOf DefineTests.FromWelcome)
        Assert.Contains("n = 30 was found to be optimal", note)
        Assert.Equal(plot, shownPlot)
        ' 3 data sets for each of the 2 sample sizes, one histogram each, two per page.
        Assert.Equal({"30 3", "60 3"}, RunResults.Select(Function(r) String.Join(" ", MySplit(r).Take(2))))
        Assert.Equal(3, System.Text.RegularExpressions.Regex.Matches(File.ReadAllText(plot), "%%Page:").Count)
        ' Validation leaves p.html as it was.
        Assert.Equal(before, File.ReadAllText(Path.Combine(AppDir, "p.html")))
    End Sub

    <Fact>
    Public Sub IncompleteOutputCannotBeValidated()
        DefineTests.NewProblem(PgmOption.MySSizes)
        Problem.nXVars = 1
        AllocateProblem()
        Problem.XVar(0).name = "x"
        ' False writes an unfinished file, which validation refuses.
        WriteOutputFile(Path.Combine(AppDir, "i.html"), False)
        Dim d As New FormDriver
        ValidationOf(d, Path.Combine(AppDir, "i.html"))
        d.AddMessageBox()
        d.Add(Of Welcome)(Sub(f) f.Close())
        d.Run(AddressOf DefineTests.FromWelcome)
        Assert.Contains("Invalid  file", d.Seen)
        ' Welcome was closed by the test, not with OK.
        Assert.NotEqual(DialogResult.OK, frmWelcome.DialogResult)
    End Sub

End Class
