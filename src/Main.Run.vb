Imports System.IO
Imports System.Text.RegularExpressions

Partial Module Main

    ''' <summary>
    ''' Results of the run, one "n statistic met" line per sample size, and the folder of its files.
    ''' </summary>
    Public RunResults As New List(Of String)
    Public RunDir As String

    ''' <summary>
    ''' A new folder for the files of one run, under TmpDir, with a short name (WinBUGS paths are
    ''' limited to 119 characters).
    ''' </summary>
    Public Function NewRunFolder() As String
        Dim k As Integer = 0
        Dim dir As String
        Do
            k += 1
            dir = Path.Combine(TmpDir, "r" & k)
        Loop While Directory.Exists(dir)
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>
    ''' Runs "R CMD BATCH --vanilla script log" in dir and waits; returns R's exit code. With
    ''' keepOutputFile the output file takes each result R adds, so that a stopped run can resume.
    ''' </summary>
    Public Function RunR(ByVal dir As String, ByVal script As String, ByVal log As String, Optional ByVal keepOutputFile As Boolean = False) As Integer
        Dim psi As New ProcessStartInfo(RPath, "CMD BATCH --vanilla " & script & " " & log)
        psi.UseShellExecute = False
        psi.CreateNoWindow = True
        psi.WorkingDirectory = dir
        Dim p As Process = Process.Start(psi)
        Do Until p.WaitForExit(1000)
            If keepOutputFile Then
                If ReadRunResults() Then WriteOutputFile(Problem.OutputFile, False)
            End If
        Loop
        RunR = p.ExitCode
        p.Close()
    End Function

    ''' <summary>
    ''' Takes the results that R has written to the run folder; True when there are new ones.
    ''' </summary>
    Private Function ReadRunResults() As Boolean
        Dim results As String = Path.Combine(RunDir, "results.txt")
        If Not File.Exists(results) Then Return False
        Dim lines() As String = ReadTextLines(results)
        If lines.Length = RunResults.Count Then Return False
        RunResults = New List(Of String)(lines)
        Return True
    End Function

    ''' <summary>
    ''' The lines of R's log from its first error message on.
    ''' </summary>
    Public Function RErrorMessage(ByVal log As String) As String
        If Not File.Exists(log) Then Return "R did not start (" & RPath & ")."
        Dim text As String = Join(ReadTextLines(log), vbCrLf)
        Dim k As Integer = text.IndexOf("Error")
        If k < 0 Then Return text
        Return Regex.Replace(text.Substring(k), "\s*Execution halted\s*$", String.Empty)
    End Function

    ''' <summary>
    ''' Runs the problem now: the output file is written incomplete, R runs the computation, and
    ''' the output file is rewritten with its results. Then the result window, or ErrorMsg.
    ''' </summary>
    Public Sub RunProblem()
        ShowRunEnd(ComputeProblem(), String.Empty)
    End Sub

    ''' <summary>
    ''' The end of a run: the result window with its links, or ErrorMsg (naming the script it was
    ''' run from).
    ''' </summary>
    Public Sub ShowRunEnd(ByVal ok As Boolean, ByVal scriptLabel As String)
        If ok Then
            Dim v As New ViewOutputFiles
            v.ShowTrap060Msg = WinBUGSLogSays("trap 060")
            v.ScatterPlotSSizeSearch.Text = PlotFile("-scatterplot.pdf")
            v.scatterplotMySSizes.Text = v.ScatterPlotSSizeSearch.Text
            v.OutcomeHist.Text = PlotFile("-Hist.pdf")
            v.OutcomeHistMySSizes.Text = v.OutcomeHist.Text
            v.lblScatterPlotSSizeSearch.Text = "Plot of " & StatisticText() & " vs Sample size:"
            v.lblscatterplotMySSizes.Text = v.lblScatterPlotSSizeSearch.Text
            v.lblHist.Text = "Histograms of HPD " & IIf(CovgIsFixed, "lengths", "coverages") & " by Sample size:"
            v.lblHistMySSizes.Text = v.lblHist.Text
            For Each c As Control In v.panelSSizeSearch.Controls
                c.Visible = True
            Next
            For Each c As Control In v.panelMySSizes.Controls
                c.Visible = True
            Next
            v.ShowDialog()
        Else
            If WinBUGSLogSays("educational version") Then
                Dim k As New DownloadWinBUGSImmortalityKey
                k.ShowDialog()
            End If
            Dim m As New ErrorMsg
            m.FromScript = scriptLabel.Length > 0
            m.script = scriptLabel
            m.logfile.Text = Path.Combine(RunDir, "run.Rout")
            m.MainOutputFile.Text = Problem.OutputFile
            m.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Writes the run folder (R script, BUGS model, user code), the incomplete output file, runs R
    ''' and rewrites the output file from R's results. False when R failed or gave no results.
    ''' </summary>
    Public Function ComputeProblem() As Boolean
        RunDir = NewRunFolder()
        SaveLibraries()
        WriteTextFile(Path.Combine(RunDir, "model.txt"), BugsModel())
        WriteTextFile(Path.Combine(RunDir, "x.R"), Problem.MyRCode & vbLf)
        WriteTextFile(Path.Combine(RunDir, "run.R"), RScript())
        ' A validation leaves the output file of the problem it validates as it is.
        Dim validation As Boolean = userSelection = PgmOption.ValidatePosteriorApproximation
        If Not validation Then
            Problem.Complete = False
            WriteOutputFile(Problem.OutputFile, False)
        End If
        Dim code As Integer = RunR(RunDir, "run.R", "run.Rout", Not validation)
        ReadRunResults()
        If code <> 0 Or RunResults.Count = 0 Then
            If Not validation Then WriteOutputFile(Problem.OutputFile, False)
            Return False
        End If
        SaveNValues(RunResults)
        If validation Then Return True
        If userSelection = PgmOption.SSizeDetermination Then
            Dim opt() As String = ReadTextLines(Path.Combine(RunDir, "opt.txt"))
            Problem.OptSSize = opt(0)
            Problem.OptSSizeRangeMidpoint = CInt(opt(1))
        End If
        Problem.Complete = True
        WriteOutputFile(Problem.OutputFile, True)
        Return True
    End Function

    ''' <summary>
    ''' A plot file beside the output file, such as out-scatterplot.pdf for out.html.
    ''' </summary>
    Public Function PlotFile(ByVal suffix As String) As String
        Return Path.ChangeExtension(Problem.OutputFile, Nothing) & suffix
    End Function

    Private Function WinBUGSLogSays(ByVal what As String) As Boolean
        If Not Directory.Exists(RunDir) Then Return False
        For Each f As String In Directory.GetFiles(RunDir, "wblog*.txt")
            If Join(ReadTextLines(f), vbLf).ToLower.Contains(what) Then Return True
        Next
        Return False
    End Function

#Region "Priors"
    ''' <summary>
    ''' Mean and covariance of the regression coefficients (intercept first) under a prior. A
    ''' logistic prior given through 95% intervals has independent normal coefficients: mean
    ''' (log L + log U)/2 and sd (log U - log L)/(2*1.96) for an odds ratio, the same on the logit
    ''' scale for the probability interval of the intercept.
    ''' </summary>
    Public Sub BetaPriorMoments(ByVal dp As RegressionParmsPriorStructure, ByRef mean() As Double, ByRef cov(,) As Double)
        If Problem.Linear Or Not dp.LogisticBetaPriorDefinedThroughInterval Then
            mean = dp.PriorMean
            cov = dp.PriorCovarianceMatrix.x
            Exit Sub
        End If
        Dim K As Integer = Problem.nXVars + 1
        ReDim mean(K - 1)
        ReDim cov(K - 1, K - 1)
        Dim lims(K - 1) As LimitsStructure
        lims(0) = dp.LogisticBeta0PriorInterval
        Array.Copy(dp.LogisticBetaPriorInterval, 0, lims, 1, K - 1)
        For i As Integer = 0 To K - 1
            Dim lo As Double = CDbl(lims(i).LowerLimit)
            Dim hi As Double = CDbl(lims(i).UpperLimit)
            If i = 0 Then
                lo = lo / (1 - lo)
                hi = hi / (1 - hi)
            End If
            mean(i) = (Math.Log(lo) + Math.Log(hi)) / 2
            cov(i, i) = ((Math.Log(hi) - Math.Log(lo)) / (2 * 1.96)) ^ 2
        Next
    End Sub

    ''' <summary>
    ''' The analysis prior: the one entered after MBL was checked, else the design prior.
    ''' </summary>
    Private Function AnalysisPriorInUse() As RegressionParmsPriorStructure
        Return IIf(Problem.MBL, Problem.AnalysisPrior, Problem.DesignPrior)
    End Function
#End Region

#Region "R script and BUGS model"
    Private Function RNum(ByVal x As Double) As String
        Return x.ToString("R", Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Function RVector(ByVal v() As Double) As String
        Dim s(v.Length - 1) As String
        For i As Integer = 0 To v.Length - 1
            s(i) = RNum(v(i))
        Next
        Return "c(" & Join(s, ", ") & ")"
    End Function

    Private Function RMatrix(ByVal m(,) As Double) As String
        Dim r As Integer = m.GetLength(0)
        Dim c As Integer = m.GetLength(1)
        Dim v(r * c - 1) As Double
        For i As Integer = 0 To r - 1
            For j As Integer = 0 To c - 1
                v(i * c + j) = m(i, j)
            Next
        Next
        Return "matrix(" & RVector(v) & ", " & r & ", byrow = TRUE)"
    End Function

    Private Function RString(ByVal s As String) As String
        Return "'" & Replace(Replace(s & String.Empty, "\", "/"), "'", "\'") & "'"
    End Function

    Private Function RBool(ByVal b As Boolean) As String
        Return IIf(b, "TRUE", "FALSE")
    End Function

    ''' <summary>
    ''' Index (1-based, intercept first) of the monitored coefficient, or 0 for the linear
    ''' combination of ThetaWeight.
    ''' </summary>
    Private Function MonitoredIndex() As Integer
        If Problem.MonitoredParm < 0 Then Return 0
        Return Problem.MonitoredParm + 1 + IIf(Problem.ModelWithIntercept, 1, 0)
    End Function

    ''' <summary>
    ''' Variables measured with error (0-based).
    ''' </summary>
    Private Function MEVars() As Integer()
        Dim l(-1) As Integer
        For i As Integer = 0 To Problem.nXVars - 1
            If Problem.XVar(i).WithMeasurementError Then
                ReDim Preserve l(l.Length)
                l(l.Length - 1) = i
            End If
        Next
        Return l
    End Function

    ''' <summary>
    ''' The BUGS model of the analysis: S independent replicates of n observations, coefficients
    ''' with the analysis prior, the monitored parameter theta, measurement error as latent true
    ''' values.
    ''' </summary>
    Public Function BugsModel() As String
        Dim withError() As Integer = MEVars()
        Dim offset As Integer = IIf(Problem.ModelWithIntercept, 1, 0)
        Dim m As String = "model {" & vbLf
        m &= "  for (s in 1:S) {" & vbLf
        m &= "    for (i in 1:n) {" & vbLf
        If Problem.Linear Then
            m &= "      y[s, i] ~ dnorm(mu[s, i], tau[s])" & vbLf
            m &= "      mu[s, i] <- inprod(X[s, i, ], beta[s, ])" & vbLf
        Else
            m &= "      y[s, i] ~ dbern(pr[s, i])" & vbLf
            m &= "      logit(pr[s, i]) <- inprod(X[s, i, ], beta[s, ])" & vbLf
        End If
        For k As Integer = 0 To withError.Length - 1
            Dim c As Integer = withError(k) + 1 + offset
            If Problem.ClassicalME Then
                m &= "      xo[s, i, " & k + 1 & "] ~ dnorm(X[s, i, " & c & "], metau[s, " & k + 1 & "])" & vbLf
                m &= "      X[s, i, " & c & "] ~ dnorm(xmu[" & k + 1 & "], xtau[" & k + 1 & "])" & vbLf
            Else
                m &= "      X[s, i, " & c & "] ~ dnorm(xo[s, i, " & k + 1 & "], metau[s, " & k + 1 & "])" & vbLf
            End If
        Next
        m &= "    }" & vbLf
        m &= "    beta[s, 1:K] ~ dmnorm(amean[], aprec[, ])" & vbLf
        If Problem.Linear Then
            m &= "    sigma[s] ~ dunif(asig[1], asig[2])" & vbLf
            m &= "    tau[s] <- 1 / (sigma[s] * sigma[s])" & vbLf
        End If
        For k As Integer = 1 To withError.Length
            m &= "    mesd[s, " & k & "] ~ dunif(melo[" & k & "], mehi[" & k & "])" & vbLf
            m &= "    metau[s, " & k & "] <- 1 / (mesd[s, " & k & "] * mesd[s, " & k & "])" & vbLf
        Next
        If MonitoredIndex() = 0 Then
            m &= "    theta[s] <- inprod(w[], beta[s, ])" & vbLf
        ElseIf Problem.Linear Then
            m &= "    theta[s] <- beta[s, " & MonitoredIndex() & "]" & vbLf
        Else
            m &= "    theta[s] <- exp(beta[s, " & MonitoredIndex() & "])" & vbLf
        End If
        m &= "  }" & vbLf
        m &= "}" & vbLf
        Return m
    End Function

    ''' <summary>
    ''' The R script of the run: the problem's settings, then the computation (RBody).
    ''' </summary>
    Public Function RScript() As String
        Dim dmean(), dcov(,), amean(), acov(,) As Double
        BetaPriorMoments(Problem.DesignPrior, dmean, dcov)
        BetaPriorMoments(AnalysisPriorInUse(), amean, acov)
        Dim p As Integer = Problem.nXVars
        Dim offset As Integer = IIf(Problem.ModelWithIntercept, 1, 0)
        Dim withError() As Integer = MEVars()
        Dim w(p - 1 + offset) As Double
        Array.Copy(Problem.ThetaWeight, 0, w, offset, p)
        Dim center(p - 1) As Double
        Dim iscont(p - 1) As String
        For i As Integer = 0 To p - 1
            iscont(i) = RBool(Problem.XVar(i).IsCont)
            If Problem.XVar(i).IsCont Then center(i) = Val(Problem.XVar(i).CenteringValue & String.Empty)
        Next
        Dim mej(withError.Length - 1) As String
        Dim melo(withError.Length - 1), mehi(withError.Length - 1) As Double
        For k As Integer = 0 To withError.Length - 1
            mej(k) = CStr(withError(k) + 1)
            melo(k) = Val(Problem.XVar(withError(k)).LowerLimit)
            mehi(k) = Val(Problem.XVar(withError(k)).UpperLimit)
        Next
        Dim previous(RunResults.Count - 1) As String
        For i As Integer = 0 To RunResults.Count - 1
            previous(i) = RString(RunResults(i))
        Next
        Dim s As String = "# " & Pkg.name & " run" & vbLf
        s &= "wb <- " & RString(WinBUGSPath) & vbLf
        s &= "option <- " & RString(userSelection.ToString) & vbLf
        s &= "linear <- " & RBool(Problem.Linear) & vbLf
        s &= "intercept <- " & RBool(Problem.ModelWithIntercept) & vbLf
        s &= "p <- " & p & vbLf
        s &= "xmvn <- " & RBool(Problem.xIsMultivNormal) & vbLf
        If Problem.xIsMultivNormal Then
            s &= "xmean <- " & RVector(Problem.XMeans) & vbLf
            s &= "xcov <- " & RMatrix(Problem.XCov.x) & vbLf
        End If
        s &= "iscont <- c(" & Join(iscont, ", ") & ")" & vbLf
        s &= "center <- " & RVector(center) & vbLf
        s &= "dmean <- " & RVector(dmean) & vbLf
        s &= "dcov <- " & RMatrix(dcov) & vbLf
        s &= "amean <- " & RVector(amean) & vbLf
        s &= "acov <- " & RMatrix(acov) & vbLf
        If Problem.Linear Then
            s &= "dsig <- c(" & RNum(Problem.SigmaUnifBound(PriorType.Design, 0)) & ", " & RNum(Problem.SigmaUnifBound(PriorType.Design, 1)) & ")" & vbLf
            Dim t As PriorType = IIf(Problem.MBL, PriorType.Analysis, PriorType.Design)
            s &= "asig <- c(" & RNum(Problem.SigmaUnifBound(t, 0)) & ", " & RNum(Problem.SigmaUnifBound(t, 1)) & ")" & vbLf
        End If
        s &= "mej <- c(" & Join(mej, ", ") & ")" & vbLf
        s &= "melo <- " & RVector(melo) & vbLf
        s &= "mehi <- " & RVector(mehi) & vbLf
        s &= "classical <- " & RBool(Problem.ClassicalME) & vbLf
        s &= "w <- " & RVector(w) & vbLf
        s &= "monitored <- " & MonitoredIndex() & vbLf
        s &= "covgfixed <- " & RBool(CovgIsFixed) & vbLf
        s &= "hpdlen <- " & RNum(Val(Problem.hpdlen & String.Empty)) & vbLf
        s &= "hpdcovg <- " & RNum(Val(Problem.hpdcovg & String.Empty)) & vbLf
        s &= "stat <- " & RString(StatisticName()) & vbLf
        s &= "q <- " & RNum(Val(Problem.OutQuantile & String.Empty)) & vbLf
        s &= "burnin <- " & Problem.BurnIn & vbLf
        s &= "gibbs <- " & Problem.Gibbs & vbLf
        s &= "xsize <- " & Problem.XSize & vbLf
        s &= "wbclear <- " & Problem.WBMemoryClear & vbLf
        s &= "n0 <- " & Problem.InitialSSize & vbLf
        s &= "step0 <- " & Problem.InitialStep & vbLf
        s &= "nmax <- " & Problem.MaxSSize & vbLf
        s &= "nlower <- " & Val(Problem.NLower & String.Empty) & vbLf
        s &= "bisectional <- " & RBool(Problem.BisectionalSearch) & vbLf
        s &= "nlist <- c(" & Join(MySplit(Problem.NList), ", ") & ")" & vbLf
        s &= "previous <- c(" & Join(previous, ", ") & ")" & vbLf
        s &= "scatterfile <- " & RString(PlotFile("-scatterplot.pdf")) & vbLf
        s &= "histfile <- " & RString(PlotFile("-Hist.pdf")) & vbLf
        s &= "plotfile <- " & RString(Problem.PlotOutputFile) & vbLf
        s &= "mfrow <- c(" & Val(Problem.PosteriorApproxMFRow & String.Empty) & ", " & Val(Problem.PosteriorApproxMFCol & String.Empty) & ")" & vbLf
        s &= "validationsize <- " & Val(Problem.PosteriorApproxXSize & String.Empty) & vbLf
        s &= "thetaname <- " & RString(theMonitoredParm()) & vbLf
        Return s & Replace(RBody, vbCrLf, vbLf)
    End Function

    ''' <summary>
    ''' The statistic over the data sets: the mean (ALC, ACC, OutQuantile -1), the median (MLC,
    ''' MCC, OutQuantile 0.5) or a quantile (MWOC, other OutQuantile).
    ''' </summary>
    Public Function StatisticName() As String
        If userSelection = PgmOption.SSizeDetermination Then
            If Regex.IsMatch(Problem.Criterion & String.Empty, "MWOC") Then Return "quantile"
            If Regex.IsMatch(Problem.Criterion & String.Empty, "MLC|MCC") Then Return "median"
            Return "mean"
        End If
        If Val(Problem.OutQuantile & String.Empty) = -1 Then Return "mean"
        If Val(Problem.OutQuantile & String.Empty) = 0.5 Then Return "median"
        Return "quantile"
    End Function

    ''' <summary>
    ''' The statistic of the run in words, such as "mean HPD length".
    ''' </summary>
    Public Function StatisticText() As String
        Return StatisticName() & " HPD " & IIf(CovgIsFixed, "length", "coverage")
    End Function

    ''' <summary>
    ''' The computation in R, after the settings that RScript writes.
    ''' </summary>
    Private Const RBody As String = "
hpd.length <- function(x, covg) {
  x <- sort(x); m <- length(x); k <- max(1, ceiling(covg * m))
  min(x[k:m] - x[1:(m - k + 1)])
}
hpd.coverage <- function(x, len) {
  x <- sort(x); m <- length(x)
  max(findInterval(x + len, x) - seq_len(m) + 1) / m
}
outcome <- function(draws) if (covgfixed) hpd.length(draws, hpdcovg) else hpd.coverage(draws, hpdlen)
statistic <- function(v) switch(stat, mean = mean(v), median = median(v),
  quantile = quantile(v, if (covgfixed) q else 1 - q, names = FALSE))
is.met <- function(s) if (covgfixed) s <= hpdlen else s >= hpdcovg
rmvn <- function(m, mu, S) matrix(rnorm(m * length(mu)), m) %*% chol(S) + rep(mu, each = m)
K <- length(dmean)

genX <- function(N) {
  if (xmvn) return(rmvn(N, xmean, xcov))
  X <- as.matrix(source('x.R', local = TRUE)$value)
  for (j in which(iscont)) X[, j] <- X[, j] - center[j]
  X
}

# One preposterior data set: the true (or assigned) values, the values the analysis sees, y.
gen.data <- function(n) {
  Xt <- genX(n); Xo <- Xt
  for (m in seq_along(mej)) {
    j <- mej[m]; e <- rnorm(n, 0, runif(1, melo[m], mehi[m]))
    if (classical) Xo[, j] <- Xt[, j] + e else Xt[, j] <- Xt[, j] + e
  }
  D <- if (intercept) cbind(1, Xt) else Xt
  beta <- drop(rmvn(1, dmean, dcov))
  eta <- drop(D %*% beta)
  y <- if (linear) rnorm(n, eta, runif(1, dsig[1], dsig[2])) else rbinom(n, 1, plogis(eta))
  list(y = y, X = if (intercept) cbind(1, Xo) else Xo, xo = Xo[, mej, drop = FALSE])
}

# WinBUGS's data format: arrays as structure(.Data = c(...), .Dim = c(...)), row-major.
bugs.value <- function(v) {
  d <- dim(v); x <- if (is.null(d)) v else aperm(v, rev(seq_along(d)))
  x <- ifelse(is.na(x), 'NA', format(as.vector(x), digits = 15, trim = TRUE))
  if (is.null(d) && length(v) == 1) return(x)
  v <- paste0('c(', paste(x, collapse = ', '), ')')
  if (is.null(d)) v else paste0('structure(.Data = ', v, ', .Dim = c(', paste(d, collapse = ', '), '))')
}
write.bugs.data <- function(l, file)
  writeLines(paste0('list(', paste(names(l), sapply(l, bugs.value), sep = ' = ', collapse = ',\n'), ')'), file)

# S data sets of size n analysed in one WinBUGS run; the theta draws of each.
run.wb <- function(n, S) {
  sets <- replicate(S, gen.data(n), simplify = FALSE)
  X <- array(NA, c(S, n, K)); y <- matrix(NA, S, n)
  for (s in 1:S) { X[s, , ] <- sets[[s]]$X; y[s, ] <- sets[[s]]$y }
  d <- list(S = S, n = n, K = K, y = y, amean = amean, aprec = solve(acov))
  if (linear) d$asig <- asig
  if (monitored == 0) d$w <- w
  if (length(mej) > 0) {
    xo <- array(NA, c(S, n, length(mej)))
    for (s in 1:S) xo[s, , ] <- sets[[s]]$xo
    X[, , mej + intercept] <- NA
    d$xo <- xo; d$melo <- melo; d$mehi <- pmax(mehi, melo + 1e-6)
    if (classical) { d$xmu <- xmean[mej]; d$xtau <- 1 / diag(xcov)[mej] }
  }
  d$X <- X
  write.bugs.data(d, 'data.txt')
  here <- normalizePath('.', winslash = '/')
  f <- function(x) paste0(here, '/', x)
  writeLines(c('display(\'log\')', sprintf('check(\'%s\')', f('model.txt')), sprintf('data(\'%s\')', f('data.txt')),
    'compile(1)', 'gen.inits()', sprintf('update(%d)', burnin), 'set(theta)', sprintf('update(%d)', gibbs),
    sprintf('coda(*, \'%s\')', f('c')), sprintf('save(\'%s\')', f(sprintf('wblog%d.txt', n))), 'quit()'), 'batch.txt')
  unlink(c('cCODAindex.txt', 'cCODAchain1.txt'))
  system2(wb, c('/par', f('batch.txt')))
  if (!file.exists('cCODAindex.txt')) stop('WinBUGS gave no results; see ', f(sprintf('wblog%d.txt', n)))
  index <- read.table('cCODAindex.txt', as.is = TRUE)
  chain <- read.table('cCODAchain1.txt')[, 2]
  # A single data set's theta is a scalar node for JAGS.
  lapply(1:S, function(s) { r <- index[index[, 1] %in% c(sprintf('theta[%d]', s), if (S == 1) 'theta'), ]; chain[r[1, 2]:r[1, 3]] })
}

prior.theta <- function(m) {
  b <- rmvn(m, amean, acov)
  if (monitored == 0) drop(b %*% w) else if (linear) b[, monitored] else exp(b[, monitored])
}

stats <- numeric(0); mets <- logical(0); outcomes <- list()
for (r in previous) { v <- strsplit(r, ' ')[[1]]; stats[v[1]] <- as.numeric(v[2]); mets[v[1]] <- as.logical(v[3]) }
writeLines(as.character(previous), 'results.txt')
evaluate <- function(n) {
  key <- as.character(n)
  if (!is.na(stats[key])) return(mets[[key]])
  if (n == 0) v <- outcome(prior.theta(gibbs)) else {
    v <- c(); left <- max(1, xsize)
    while (left > 0) { S <- min(left, wbclear); v <- c(v, sapply(run.wb(n, S), outcome)); left <- left - S }
  }
  outcomes[[key]] <<- v
  stats[key] <<- statistic(v); mets[key] <<- is.met(stats[key])
  cat(n, format(stats[key], digits = 6), mets[key], '\n', file = 'results.txt', append = TRUE)
  mets[[key]]
}
clamp <- function(n) min(nmax, max(nlower, 1, round(n)))

search <- function() {
  if (evaluate(0)) return(c('0', 0))
  lo <- NA; hi <- NA
  if (bisectional) {
    n <- clamp(n0); step <- step0; dir <- 0
    repeat {
      if (evaluate(n)) { hi <- n; if (!is.na(lo) || n <= max(1, nlower)) break; d <- -1 }
      else { lo <- n; if (!is.na(hi) || n >= nmax) break; d <- 1 }
      if (d == dir) step <- 2 * step
      dir <- d; n <- clamp(n + d * step)
    }
    if (is.na(hi)) return(c(paste0('>', nmax), 0))
    if (!is.na(lo)) while (hi - lo > 1) { mid <- (lo + hi) %/% 2; if (evaluate(mid)) hi <- mid else lo <- mid }
    return(c(hi, hi))
  }
  target <- if (covgfixed) hpdlen else hpdcovg
  n <- clamp(n0); evaluate(n)
  n <- clamp(if (mets[[as.character(n)]]) n - step0 else n + step0); evaluate(n)
  settled <- FALSE
  for (it in 1:10) {
    ns <- as.numeric(names(stats)); keep <- ns > 0
    b <- coef(lm(stats[keep] ~ I(1 / sqrt(ns[keep]))))
    new <- if (!is.na(b[2]) && b[2] / (target - b[1]) > 0) clamp(ceiling((b[2] / (target - b[1]))^2)) else nmax
    if (new == n || !is.na(stats[as.character(new)])) { n <- new; settled <- TRUE; break }
    n <- new; evaluate(n)
  }
  if (settled && evaluate(n)) return(c(n, n))
  # While no size meets the criterion, larger ones are tried, the step doubling, up to nmax.
  n <- max(as.numeric(names(stats))); step <- step0
  while (!any(mets[names(stats) != '0']) && n < nmax) { n <- clamp(n + step); step <- 2 * step; evaluate(n) }
  ns <- as.numeric(names(stats)); ok <- mets[ns > 0]; ns <- ns[ns > 0]
  if (!any(ok)) return(c(paste0('>', nmax), 0))
  hi <- min(ns[ok]); lo <- suppressWarnings(max(ns[!ok & ns < hi]))
  if (!is.finite(lo)) return(c(hi, hi))
  c(paste0(lo, '-', hi), (lo + hi) %/% 2)
}

if (option == 'SSizeDetermination') {
  writeLines(as.character(search()), 'opt.txt')
} else if (option == 'MySSizes') {
  for (n in nlist) evaluate(n)
}

if (option == 'ValidatePosteriorApproximation') {
  ext <- tolower(sub('.*[.]', '', plotfile))
  # .eps and .ps files get PostScript, all pages in the one file.
  if (ext == 'pdf') pdf(plotfile) else postscript(plotfile, horizontal = FALSE)
  par(mfrow = mfrow)
  for (n in nlist) {
    draws <- list(); left <- validationsize
    while (left > 0) { S <- min(left, wbclear); draws <- c(draws, run.wb(n, S)); left <- left - S }
    for (s in seq_along(draws)) {
      x <- draws[[s]]
      h <- hist(x, plot = FALSE)
      hist(x, freq = FALSE, main = paste0('n = ', n, ', data set ', s), xlab = thetaname,
        ylim = c(0, max(h$density, dnorm(mean(x), mean(x), sd(x)))))
      curve(dnorm(x, mean(draws[[s]]), sd(draws[[s]])), add = TRUE, col = 'red')
    }
    cat(n, length(draws), TRUE, '\n', file = 'results.txt', append = TRUE)
  }
  invisible(dev.off())
} else {
  ns <- as.numeric(names(stats)); o <- order(ns)
  pdf(scatterfile)
  plot(ns[o], stats[o], type = 'b', xlab = 'Sample size n',
    ylab = paste(stat, if (covgfixed) 'HPD length' else 'HPD coverage'), main = thetaname)
  if (option == 'SSizeDetermination') abline(h = if (covgfixed) hpdlen else hpdcovg, lty = 2)
  invisible(dev.off())
  pdf(histfile)
  for (key in names(outcomes)) if (length(outcomes[[key]]) > 1)
    hist(outcomes[[key]], main = paste('n =', key), xlab = if (covgfixed) 'HPD length' else 'HPD coverage')
  invisible(dev.off())
}
"

#End Region

    ''' <summary>
    ''' Registers the reviewed problem to be run later: a template html at its output file (not
    ''' for a validation, whose output file is the analysed problem's) and a script file, the same
    ''' html with the script's label, entry date, output file and kind, in the scripts folder.
    ''' </summary>
    Public Sub RegisterProblem()
        Dim validation As Boolean = userSelection = PgmOption.ValidatePosteriorApproximation
        Problem.Complete = False
        If Not validation Then WriteOutputFile(Problem.OutputFile, False)
        Dim extra() As String = {"ScriptLabel=" & Problem.ScriptLabel, _
            "EntryDate=" & Now.ToString("yyyy-MM-dd HH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture), _
            "OutputFile=" & Problem.OutputFile, "ForValidation=" & validation}
        WriteOutputFile(Path.Combine(ScriptsDir, "s" & Now.Ticks & ".html"), False, extra)
    End Sub

    ''' <summary>
    ''' Runs the scripts selected in the script list, in the order shown, each to its output
    ''' file; a script is deleted after its run when asked. When every one has run, ErrorMsg of
    ''' the first that failed, naming its script, or the result window of the last.
    ''' </summary>
    Public Sub RunScripts(ByVal list As ScriptsList)
        Dim failedLabel, failedRunDir, failedOutputFile As String
        Dim failed As Boolean = False
        For Each ns As Integer In list.ScriptsListBox.SelectedIndices
            Dim s As ScriptStructure = script(scriptindex(ns))
            ReadPreviousOutputFile(s.fname, s.IsForPosteriorApproxValidation)
            userSelection = previousUserSelection
            Problem.OutputFile = s.HtmlOutfile
            RunResults = New List(Of String)
            If ComputeProblem() Then
                If Problem.DeleteScriptsAfterSubmission Then File.Delete(s.fname)
            ElseIf Not failed Then
                failed = True
                failedLabel = s.lbl
                failedRunDir = RunDir
                failedOutputFile = Problem.OutputFile
            End If
        Next
        If failed Then
            RunDir = failedRunDir
            Problem.OutputFile = failedOutputFile
            ShowRunEnd(False, failedLabel)
        Else
            ShowRunEnd(True, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' The settings of a validation of the Normal approximation for a problem read from its
    ''' output file: sample sizes (the optimal one first), MCMC settings, histograms per page and
    ''' plot file.
    ''' </summary>
    Public Sub DefineValidation()
        ClearForms()
        RunResults = New List(Of String)
        If previousUserSelection = PgmOption.SSizeDetermination Then Problem.NList = String.Empty
        ShowNValues()
        ShowTechSSize()
    End Sub

    ''' <summary>
    ''' Goes on with the run of an incomplete output file: the sample sizes whose results it holds
    ''' are not computed again.
    ''' </summary>
    Public Sub ResumeRun()
        If ResumeErrorMsg.Length > 0 Then
            Dim v As New ViewOutputFiles
            v.ShowDialog()
            Exit Sub
        End If
        userSelection = previousUserSelection
        Problem.OutputFile = File2Resume
        RunProblem()
    End Sub

End Module
