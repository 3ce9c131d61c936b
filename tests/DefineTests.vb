''' <summary>
''' The definition forms answered as a user would, for the tests of each option; the R code check.
''' </summary>
Public Class DefineTests

    ''' <summary>
    ''' The off-diagonal cell of the analysis prior's precision matrix shown by Invert matrix.
    ''' </summary>
    Public Shared InvertedAnalysisCell As Double

    Public Shared Sub NewProblem(ByVal opt As PgmOption)
        StartTests.NewAppDir()
        RPath = "/usr/bin/R"
        Assert.True(SetTmpDir(Path.Combine(AppDir, "tmp")))
        RunResults = New List(Of String)
        userSelection = opt
        RevisitingProblem = False
        ClearForms()
    End Sub

    ''' <summary>
    ''' Fills a grid table: means, then the matrix row by row.
    ''' </summary>
    Public Shared Sub Fill(ByVal means As DataTable, ByVal matrix As DataTable, ByVal m() As Double, ByVal s(,) As Double)
        For i As Integer = 0 To m.Length - 1
            means.Rows(i)(1) = m(i)
            For j As Integer = 0 To m.Length - 1
                matrix.Rows(i)(j + 1) = s(i, j)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Linear with intercept, 2 variables, multivariate normal X given by its
    ''' covariance matrix, ALC.
    ''' </summary>
    Public Shared Sub AnswerLinearALC(ByVal d As FormDriver, Optional ByVal priorVariance As Double = 0.01)
        d.Add(Of RegressionModel)(Sub(f)
            f.rbLinear.Checked = True
            f.cbIntercept.Checked = True
            f.nXVars.Text = "2"
            f.rbMultivNormal.Checked = True
            f.NextForm.PerformClick()
        End Sub)
        d.Add(Of XVarnames)(Sub(f) f.btnOk.PerformClick())
        d.Add(Of PrecisionMatrix)(Sub(f)
            Fill(dtXMeans, dtXPrec, {0, 1}, {{1, 0.5}, {0.5, 2}})
            f.Compute.PerformClick()
        End Sub)
        d.Add(Of PrecisionMatrix)(Sub(f)
            Fill(dtBetaDesignMeans, dtBetaDesignPrec, {1, 0.5, -0.5}, {{priorVariance, 0, 0}, {0, priorVariance, 0}, {0, 0, priorVariance}})
            f.Compute.PerformClick()
        End Sub)
        d.Add(Of RegressionError)(Sub(f)
            f.a.Text = "0.9"
            f.b.Text = "1.1"
            f.Compute.PerformClick()
        End Sub)
        d.Add(Of MeasurementError)(Sub(f) f.Ok.PerformClick())
        d.Add(Of Criterion)(Sub(f)
            f.ALC.Checked = True
            f.hpdlen.Text = "0.8"
            f.Compute.PerformClick()
        End Sub)
        d.Add(Of TechSSize)(AddressOf RunTests.AnswerTechSSize)
    End Sub

    ''' <summary>
    ''' Logistic model of 2 variables, age and sex, from R code.
    ''' </summary>
    Public Shared Sub AnswerLogisticAgeSex(ByVal d As FormDriver)
        d.Add(Of RegressionModel)(Sub(f)
            f.rbLogistic.Checked = True
            f.nXVars.Text = "2"
            f.rbMyRCode.Checked = True
            f.NextForm.PerformClick()
        End Sub)
        d.Add(Of XVarnames)(Sub(f)
            dtXVarnames.Rows(0)(1) = "age"
            dtXVarnames.Rows(1)(1) = "sex"
            f.btnOk.PerformClick()
        End Sub)
    End Sub

    ''' <summary>
    ''' Logistic, 2 variables from R code (the second 0/1), design prior through
    ''' odds-ratio intervals, the first variable with measurement error, centering values, MBL
    ''' with an analysis prior, 3 sample sizes.
    ''' </summary>
    Public Shared Sub AnswerLogisticSeries(ByVal d As FormDriver, Optional ByVal codeStart As String = "", Optional ByVal median As Boolean = False)
        AnswerLogisticAgeSex(d)
        d.Add(Of MyGenRCode)(Sub(f)
            f.RCode.Text = codeStart & "X <- cbind(rnorm(N, 50, 10), rbinom(N, 1, 0.5))" & vbCrLf & "X"
            f.Button1.PerformClick()
        End Sub)
        d.Add(Of PrecisionMatrix)(Sub(f)
            f.OddsRatioSummary.SelectedIndex = 0
            f.OddsRatio0.Text = "0.8"
            f.OddsRatio1.Text = "1.25"
            f.OddsRatioSummary.SelectedIndex = 1
            f.OddsRatio0.Text = "0.5"
            f.OddsRatio1.Text = "2"
            f.p00.Text = "0.2"
            f.p01.Text = "0.6"
            f.btnOkThroughOddsRatioIntervals.PerformClick()
        End Sub)
        d.Add(Of MeasurementError)(Sub(f)
            f.VariablesList.SelectedIndex = 0
            f.rbWithMeasError.Checked = True
            f.a.Text = "0.5"
            f.b.Text = "1"
            f.Ok.PerformClick()
        End Sub)
        d.Add(Of CenteringValues)(Sub(f)
            f.lbContvars.SelectedIndex = 0
            f.tbCenteringValue.Text = "50"
            f.Ok.PerformClick()
        End Sub)
        d.Add(Of MySampleSizes)(Sub(f)
            f.MBL.Checked = True
            f.medlen.Checked = median
            f.Ok.PerformClick()
        End Sub)
        d.Add(Of nvalues)(Sub(f)
            For Each n As String In {"10", "40", "160"}
                f.nbox.Text = n
                f.acceptnewnvalue.PerformClick()
            Next
            f.Ok.PerformClick()
        End Sub)
        d.Add(Of PrecisionMatrix)(Sub(f)
            Fill(dtBetaAnalysisMeans, dtBetaAnalysisPrec, {0, 0, 0}, {{1, 0.5, 0}, {0.5, 1, 0}, {0, 0, 1}})
            f.mnuInvertMatrix.PerformClick()
            InvertedAnalysisCell = CDbl(dtBetaAnalysisPrec.Rows(0)(2))
            f.Compute.PerformClick()
        End Sub)
        d.Add(Of TechSSize)(AddressOf RunTests.AnswerTechSSize)
    End Sub

    ''' <summary>
    ''' As the program goes on after its start: Welcome, then the option chosen there.
    ''' </summary>
    Public Shared Sub FromWelcome()
        ReadScriptsList()
        frmWelcome = New Welcome
        If frmWelcome.ShowDialog() = DialogResult.OK Then Dispatch()
    End Sub

    Public Shared Sub AnswerReviewOk(ByVal d As FormDriver, ByVal outfile As String, Optional ByVal look As System.Action(Of ProblemReviewal) = Nothing)
        d.Add(Of ProblemReviewal)(Sub(f)
            If look IsNot Nothing Then look(f)
            Problem.Outfile = outfile
            f.lbloutfile.Text = outfile
            f.Ok.PerformClick()
        End Sub)
    End Sub

    <Fact>
    Public Sub RCodeCheckRefusesFailuresAndWrongColumnCounts()
        NewProblem(PgmOption.SSizeDetermination)
        Problem.nXVars = 2
        AllocateProblem()
        Problem.MyRCode = "X <- cbind(rnorm(N), rbinom(N, 1, 0.5))" & vbLf & "X"
        Assert.Equal("", CheckUserRCode())
        Assert.True(Problem.XVar(0).IsCont)
        Assert.False(Problem.XVar(1).IsCont)
        Problem.MyRCode = "X <- rnorm(N)"
        Assert.Contains("2 column(s)", CheckUserRCode())
        Problem.MyRCode = "X <- undefinedFunction(N)"
        Assert.Contains("undefinedFunction", CheckUserRCode())
    End Sub

End Class
