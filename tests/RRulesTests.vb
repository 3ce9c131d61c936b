''' <summary>
''' The rules the run rests on, checked in R on the functions of the script the program writes.
''' </summary>
Public Class RRulesTests

    ''' <summary>
    ''' Runs the generated script's definitions (up to the computation), then test; returns what
    ''' test printed with cat.
    ''' </summary>
    Private Shared Function InScript(ByVal test As String) As String
        ' The script is cut at the option branch, so only its definitions run. IndexOf gives -1 if
        ' that marker is missing, and Substring then throws.
        Dim script As String = RScript()
        script = script.Substring(0, script.IndexOf("if (option == 'SSizeDetermination')"))
        Dim dir As String = NewRunFolder()
        File.WriteAllText(Path.Combine(dir, "t.R"), script & test & vbLf & "cat(out, file = 'out.txt')" & vbLf)
        Assert.Equal(0, RunR(dir, "t.R", "t.Rout"))
        Return File.ReadAllText(Path.Combine(dir, "out.txt"))
    End Function

    ''' <summary>
    ''' Builds one variable x with an intercept, giving two coefficients with prior mean 0 and
    ''' variance 100. The sigma upper bound is 1, and the target is ALC length 1 at a fixed coverage
    ''' of 0.95.
    ''' </summary>
    Private Shared Sub LinearProblem()
        DefineTests.NewProblem(PgmOption.SSizeDetermination)
        Problem.Linear = True
        Problem.ModelWithIntercept = True
        Problem.nXVars = 1
        AllocateProblem()
        Problem.XVar(0).name = "x"
        Problem.DesignPrior.PriorMean = {0, 0}
        Problem.DesignPrior.PriorCovarianceMatrix.x = {{100, 0}, {0, 100}}
        Problem.SigmaUnifBound(PriorType.Design, 1) = 1
        Problem.Criterion = "ALC"
        Problem.hpdlen = "1"
        Problem.hpdcovg = "0.95"
        CovgIsFixed = True
    End Sub

    <Fact>
    Public Sub HpdLengthAndCoverageOfKnownDraws()
        LinearProblem()
        ' The shortest span holding 90 of 1..100 is k to k + 89, so the length is 89. A length of
        ' 9.5 covers 10 of 100 values, giving 0.1. A length of 1 covers 0, 0 of 0, 0, 5, 9, giving
        ' 0.5.
        Assert.Equal("89 0.1 0.5", InScript("out <- c(hpd.length(1:100, 0.9), hpd.coverage(sample(1:100), 9.5), hpd.coverage(c(0, 0, 5, 9), 1))"))
    End Sub

    <Fact>
    Public Sub StatisticFollowsTheCriterion()
        LinearProblem()
        For Each c As String() In {({"ALC", "mean"}), ({"MCC", "median"}), ({"MWOC", "quantile"})}
            Problem.Criterion = c(0)
            Assert.Equal(c(1), StatisticName())
        Next
        userSelection = PgmOption.MySSizes
        ' Under MySSizes, OutQuantile chooses the statistic instead of the criterion.
        For Each c As String() In {({"-1", "mean"}), ({"0.5", "median"}), ({"0.9", "quantile"})}
            Problem.OutQuantile = c(0)
            Assert.Equal(c(1), StatisticName())
        Next
        ' Worst outcomes are the long lengths but the low coverages.
        CovgIsFixed = False
        Problem.OutQuantile = "0.9"
        ' Of the 11 coverages 0, 0.1, ..., 1, the 0.9 quantile is taken from the low end, giving
        ' 0.1.
        Assert.Equal("0.1", InScript("out <- statistic(seq(0, 1, 0.1))"))
    End Sub

    <Fact>
    Public Sub SearchBracketsTheTargetOrReportsBeyondTheMaximum()
        LinearProblem()
        ' Draws whose 95% HPD length is 39.9/sqrt(n): the target length 1 is met from n = 1592.
        Dim fake As String = "run.wb <- function(n, S) lapply(1:S, function(s) qnorm(ppoints(2000), 0, 10.2 / sqrt(n)))" & vbLf
        Problem.InitialSSize = 100
        Problem.InitialStep = 100
        Problem.MaxSSize = 5000
        Problem.BisectionalSearch = True
        ' These are the criterion values at the found n and at n - 1: met at n but not at n - 1,
        ' so n is the smallest size that succeeds.
        Dim found() As String = MySplit(InScript(fake & "opt <- search(); n <- as.numeric(opt[1]); out <- c(opt[1], mets[[as.character(n)]], mets[[as.character(n - 1)]])"))
        Assert.Equal({"True", "False"}, {CStr(CBool(found(1))), CStr(CBool(found(2)))})
        Problem.MaxSSize = 1000
        ' 1000 lies below 1592, so the target is out of reach and search returns ">1000" followed
        ' by 0.
        Assert.Equal(">1000 0", InScript(fake & "out <- search()"))
        ' Off the a + b/sqrt(n) curve, the size the search settles on (219) fails: larger ones follow.
        Problem.MaxSSize = 5000
        Problem.BisectionalSearch = False
        Problem.hpdlen = "2.65"
        fake = fake.Replace("/ sqrt(n)", "/ sqrt(n) * (1 + 0.02 * sin(n))")
        ' No '>' appears, and the size after the last '-' of the result meets the target.
        Assert.Equal("FALSE TRUE", InScript(fake & "opt <- search()[1]; out <- c(grepl('>', opt), mets[[sub('.*-', '', opt)]])"))
    End Sub

    <Fact>
    Public Sub DataFileArraysAreRowMajor()
        LinearProblem()
        ' The matrix was filled by rows 1 to 6 and is written out in that order with dimension 2
        ' by 3. NA is kept, and a scalar stays bare.
        Assert.Equal("structure(.Data = c(1, 2, 3, 4, 5, 6), .Dim = c(2, 3)) c(0.5, NA) 7", _
                     InScript("out <- c(bugs.value(matrix(1:6, 2, byrow = TRUE)), bugs.value(c(0.5, NA)), bugs.value(7))"))
    End Sub

    <Fact>
    Public Sub OddsRatioIntervalsBecomeNormalPriors()
        DefineTests.NewProblem(PgmOption.SSizeDetermination)
        Problem.Linear = False
        Problem.nXVars = 1
        Problem.ModelWithIntercept = True
        AllocateProblem()
        Dim dp As RegressionParmsPriorStructure = Problem.DesignPrior
        dp.LogisticBetaPriorDefinedThroughInterval = True
        dp.LogisticBeta0PriorInterval.LowerLimit = "0.2"
        dp.LogisticBeta0PriorInterval.UpperLimit = "0.5"
        dp.LogisticBetaPriorInterval(0).LowerLimit = "0.5"
        dp.LogisticBetaPriorInterval(0).UpperLimit = "2"
        Dim mean() As Double = Nothing, cov(,) As Double = Nothing
        ' The intercept limits 0.2 and 0.5 are read on the logit scale: log(0.25) and 0 give mean
        ' log(0.25)/2 and sd log(4)/3.92, that is the width over 2 × 1.96. The odds ratios 0.5 and
        ' 2 give ±log 2, so mean 0, the same sd, and no covariance.
        BetaPriorMoments(dp, mean, cov)
        Assert.Equal(Math.Log(0.25) / 2, mean(0), 10)
        Assert.Equal(Math.Log(4) / 3.92, Math.Sqrt(cov(0, 0)), 10)
        Assert.Equal(0.0, mean(1), 10)
        Assert.Equal(Math.Log(4) / 3.92, Math.Sqrt(cov(1, 1)), 10)
        Assert.Equal(0.0, cov(0, 1))
    End Sub

End Class
