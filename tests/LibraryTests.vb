''' <summary>
''' Definitions kept by one problem and offered again by the forms of the next.
''' </summary>
Public Class LibraryTests

    ''' <summary>
    ''' The caller's answers are queued first, then the review form's answer, which writes to
    ''' l.html. Run fails if any queued form was never shown.
    ''' </summary>
    Private Shared Sub Define(ByVal answer As System.Action(Of FormDriver))
        Dim d As New FormDriver
        answer(d)
        DefineTests.AnswerReviewOk(d, Path.Combine(AppDir, "l.html"))
        d.Run(Sub()
            DefineProblem()
            ReviewProblem()
        End Sub)
    End Sub

    <Fact>
    Public Sub LinearDefinitionsAreOfferedAgainForTheSameVariables()
        DefineTests.NewProblem(PgmOption.SSizeDetermination)
        Define(Sub(first) DefineTests.AnswerLinearALC(first))
        ' The first pass's definitions are stored here, so that the second pass can list them.
        SaveLibraries()
        ' A definition for other names is kept too, but not offered for x.1 and x.2.
        Problem.XVar(0).name = "u"
        SaveLibraries()
        SaveNValues({"10", "40", "160"})

        ' In the second pass only the variable count is typed, and each later form is answered by
        ' picking the kept entry.
        Dim d2 As New FormDriver
        d2.Add(Of RegressionModel)(Sub(f)
            f.nXVars.Text = "2"
            f.NextForm.PerformClick()
        End Sub)
        d2.Add(Of XVarnames)(Sub(f)
            ' Two name sets were saved: the original one and the one with the first variable
            ' renamed to u.
            Assert.Equal(2, f.lbPreviousXVarnames.Items.Count)
            f.btnOk.PerformClick()
        End Sub)
        d2.Add(Of PrecisionMatrix)(Sub(f)
            Assert.Equal(1, f.PreviousDistrns.Items.Count)
            f.PreviousDistrns.SelectedIndex = 0
            ' Fill wrote s(i, j) into column j + 1, so cell (1, 1) holds s(1, 0) = 0.5, and the
            ' second mean is m(1) = 1.
            Assert.Equal(0.5, CDbl(dtXPrec.Rows(1)(1)))
            Assert.Equal(1.0, CDbl(dtXMeans.Rows(1)(1)))
            f.Compute.PerformClick()
        End Sub)
        d2.Add(Of PrecisionMatrix)(Sub(f)
            Assert.Equal(1, f.PreviousDistrns.Items.Count)
            f.PreviousDistrns.SelectedIndex = 0
            ' Row 2 holds the third design prior mean, which was -0.5 in AnswerLinearALC.
            Assert.Equal(-0.5, CDbl(dtBetaDesignMeans.Rows(2)(1)))
            f.Compute.PerformClick()
        End Sub)
        ' Bounds with a >= b are refused and the form stays open.
        d2.Add(Of RegressionError)(Sub(f)
            f.a.Text = "2"
            f.b.Text = "1"
            f.Compute.PerformClick()
        End Sub)
        ' The refusal's message box is closed, and the same form then comes up again for valid
        ' bounds.
        d2.AddMessageBox()
        d2.Add(Of RegressionError)(Sub(f)
            f.a.Text = "1"
            f.b.Text = "2"
            f.Compute.PerformClick()
        End Sub)
        d2.Add(Of MeasurementError)(Sub(f) f.Ok.PerformClick())
        d2.Add(Of Criterion)(Sub(f)
            f.ALC.Checked = True
            f.hpdlen.Text = "1"
            f.Compute.PerformClick()
        End Sub)
        d2.Add(Of TechSSize)(Sub(f)
            f.BurnIn.Text = "777"
            f.SaveAsDefault.Checked = True
            f.Compute.PerformClick()
        End Sub)
        DefineTests.AnswerReviewOk(d2, Path.Combine(AppDir, "l2.html"))
        d2.Run(Sub()
            DefineProblem()
            ReviewProblem()
        End Sub)
        ' The message box title recorded in Seen shows that the refusal did happen.
        Assert.Contains("Invalid entry", d2.Seen)
        ' These values match the first pass, so the picked entries reached Problem and not just
        ' the grids.
        Assert.Equal(1.0, Problem.XMeans(1))
        Assert.Equal(0.5, Problem.DesignPrior.PriorMean(1))

        ' The defaults saved are those of the next start.
        Problem.BurnIn = 4000
        ' BurnIn was overwritten with 4000 just before, so reading 777 can only come from the
        ' stored defaults.
        InitializeSettings(AppDir)
        ReadSettings()
        Assert.Equal(777, Problem.BurnIn)
        Assert.True(Problem.SaveSettingsAsDefault)
    End Sub

    <Fact>
    Public Sub LogisticIntervalsRCodeAndSampleSizesAreOfferedAgain()
        DefineTests.NewProblem(PgmOption.MySSizes)
        Define(AddressOf DefineTests.AnswerLogisticSeries)
        ' The flag and the label are set before SaveLibraries; the label is what the R code list
        ' shows in the next pass.
        UserDefinedRCodeInThisPass = True
        Problem.RCodeLabel = "ages and sexes"
        SaveLibraries()
        ' NList is cleared after saving, so its final value must come from the second pass's
        ' choice.
        SaveNValues(MySplit(Problem.NList))
        Problem.NList = String.Empty
        ' More interval sets than the form lists.
        Dim record As String() = File.ReadAllLines(Previous.LogitIntervals).Skip(1).ToArray()
        ' Each copy is the file without its first line. Appending max.nprevious copies stores more
        ' sets than the list may show.
        For k As Integer = 1 To max.nprevious
            File.AppendAllLines(Previous.LogitIntervals, record)
        Next
        Dim kept As String = Path.Combine(AppDir, "kept.R")
        Dim savedAfterCancel, codeAfterCancel, code As String

        Dim d As New FormDriver
        DefineTests.AnswerLogisticAgeSex(d)
        d.Add(Of MyGenRCode)(Sub(f)
            Assert.Equal({"ages and sexes"}, f.MyPreviousRCodeListBox.Items.Cast(Of String))
            f.MyPreviousRCodeListBox.SelectedIndex = 0
            Assert.Contains("rbinom(N, 1, 0.5)", f.RCode.Text)
            ' Saved, then loaded; a cancelled save or load leaves the file and the code as they are.
            code = f.RCode.Text
            f.RCode.Text = "X <- 1"
            ' Each menu click opens a file dialog, and the queued dialog steps answer them in
            ' order: save to kept.R, cancel a save, load kept.R, cancel a load.
            f.mnuSaveRCode.PerformClick()
            f.RCode.Text = code
            f.mnuSaveRCode.PerformClick()
            ' The file still holds "X <- 1" from the first save, because the second save was
            ' cancelled.
            savedAfterCancel = File.ReadAllText(kept).Trim
            f.mnuLoadRCode.PerformClick()
            f.RCode.Text = code
            f.mnuLoadRCode.PerformClick()
            ' The load put "X <- 1" back and the text was reset to code, so the cancelled load
            ' must leave code as it is.
            codeAfterCancel = f.RCode.Text
            f.RCode.Text = code
            f.Button1.PerformClick()
        End Sub)
        d.AddFileDialog(kept)
        d.AddFileDialog(Nothing)
        d.AddFileDialog(kept)
        d.AddFileDialog(Nothing)
        d.Add(Of PrecisionMatrix)(Sub(f)
            ' The list is capped at max.nprevious even though more sets were stored.
            Assert.Equal(max.nprevious, f.lbPreviousLogitIntervals.Items.Count)
            f.lbPreviousLogitIntervals.SelectedIndex = 0
            ' Picking the first set brings back p01 = 0.6 from the first pass.
            Assert.Equal("0.6", f.p01.Text)
            f.btnOkThroughOddsRatioIntervals.PerformClick()
        End Sub)
        d.Add(Of MeasurementError)(Sub(f) f.Ok.PerformClick())
        d.Add(Of CenteringValues)(Sub(f)
            f.lbContvars.SelectedIndex = 0
            f.tbCenteringValue.Text = "50"
            f.Ok.PerformClick()
        End Sub)
        d.Add(Of MySampleSizes)(Sub(f) f.Ok.PerformClick())
        d.Add(Of nvalues)(Sub(f)
            ' The saved sizes 10, 40 and 160 are offered as integers, and 40 is picked, which
            ' NList must then hold alone.
            Assert.Equal({10, 40, 160}, f.nbox.Items.Cast(Of Integer))
            f.nbox.SelectedIndex = 1
            f.Ok.PerformClick()
        End Sub)
        d.Add(Of TechSSize)(Sub(f) f.Compute.PerformClick())
        DefineTests.AnswerReviewOk(d, Path.Combine(AppDir, "l2.html"))
        d.Run(Sub()
            DefineProblem()
            ReviewProblem()
        End Sub)
        Assert.Equal("1.25", Problem.DesignPrior.LogisticBetaPriorInterval(0).UpperLimit)
        Assert.Equal("40", Problem.NList)
        Assert.Equal("X <- 1", savedAfterCancel)
        Assert.Equal(code, codeAfterCancel)
    End Sub

End Class
