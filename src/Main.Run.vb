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
    ''' Runs "R CMD BATCH --vanilla script log" in dir and waits; returns R's exit code.
    ''' </summary>
    Public Function RunR(ByVal dir As String, ByVal script As String, ByVal log As String) As Integer
        Dim psi As New ProcessStartInfo(RPath, "CMD BATCH --vanilla " & script & " " & log)
        psi.UseShellExecute = False
        psi.CreateNoWindow = True
        psi.WorkingDirectory = dir
        Using p As Process = Process.Start(psi)
            p.WaitForExit()
            Return p.ExitCode
        End Using
    End Function

    ''' <summary>
    ''' The lines of R's log from its first error message on.
    ''' </summary>
    Public Function RErrorMessage(ByVal log As String) As String
        If Not File.Exists(log) Then Return "R did not start (" & RPath & ")."
        Dim text As String = File.ReadAllText(log)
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
    ''' The end of a run: the result window, or ErrorMsg (naming the script it was run from).
    ''' </summary>
    Public Sub ShowRunEnd(ByVal ok As Boolean, ByVal scriptLabel As String)
        If ok Then
            Dim v As New ViewOutputFiles
            v.ShowTrap060Msg = WinBUGSLogSays("trap 060")
            v.ScatterPlotSSizeSearch.Text = PlotFile("-scatterplot.pdf")
            v.scatterplotMySSizes.Text = v.ScatterPlotSSizeSearch.Text
            v.OutcomeHist.Text = PlotFile("-Hist.pdf")
            v.OutcomeHistMySSizes.Text = v.OutcomeHist.Text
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
        File.WriteAllText(Path.Combine(RunDir, "model.txt"), BugsModel())
        File.WriteAllText(Path.Combine(RunDir, "x.R"), Problem.MyRCode & vbLf)
        File.WriteAllText(Path.Combine(RunDir, "run.R"), RScript())
        ' A validation leaves the output file of the problem it validates as it is.
        Dim validation As Boolean = userSelection = PgmOption.ValidatePosteriorApproximation
        If Not validation Then
            Problem.Complete = False
            WriteOutputFile(Problem.OutputFile, False)
        End If
        Dim code As Integer = RunR(RunDir, "run.R", "run.Rout")
        Dim results As String = Path.Combine(RunDir, "results.txt")
        If File.Exists(results) Then
            RunResults = New List(Of String)(File.ReadAllLines(results))
        End If
        If code <> 0 Or RunResults.Count = 0 Then
            If Not validation Then WriteOutputFile(Problem.OutputFile, False)
            Return False
        End If
        SaveNValues(RunResults.Select(Function(r) MySplit(r)(0)).Where(Function(n) n <> "0"))
        If validation Then Return True
        If userSelection = PgmOption.SSizeDetermination Then
            Dim opt() As String = File.ReadAllLines(Path.Combine(RunDir, "opt.txt"))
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
        If RunDir Is Nothing OrElse Not Directory.Exists(RunDir) Then Return False
        For Each f As String In Directory.GetFiles(RunDir, "wblog*.txt")
            If File.ReadAllText(f).ToLower.Contains(what) Then Return True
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

    Private Function RVector(ByVal v As IEnumerable(Of Double)) As String
        Return "c(" & String.Join(", ", v.Select(Function(x) RNum(x))) & ")"
    End Function

    Private Function RMatrix(ByVal m(,) As Double) As String
        Dim r As Integer = m.GetLength(0)
        Dim v As New List(Of Double)
        For i As Integer = 0 To r - 1
            For j As Integer = 0 To m.GetLength(1) - 1
                v.Add(m(i, j))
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
    Private Function MEVars() As List(Of Integer)
        Dim l As New List(Of Integer)
        For i As Integer = 0 To Problem.nXVars - 1
            If Problem.XVar(i).WithMeasurementError Then l.Add(i)
        Next
        Return l
    End Function

    ''' <summary>
    ''' The BUGS model of the analysis: S independent replicates of n observations, coefficients
    ''' with the analysis prior, the monitored parameter theta, measurement error as latent true
    ''' values.
    ''' </summary>
    Public Function BugsModel() As String
        Dim m As New Text.StringBuilder
        Dim withError As List(Of Integer) = MEVars()
        Dim offset As Integer = IIf(Problem.ModelWithIntercept, 1, 0)
        m.AppendLine("model {")
        m.AppendLine("  for (s in 1:S) {")
        m.AppendLine("    for (i in 1:n) {")
        If Problem.Linear Then
            m.AppendLine("      y[s, i] ~ dnorm(mu[s, i], tau[s])")
            m.AppendLine("      mu[s, i] <- inprod(X[s, i, ], beta[s, ])")
        Else
            m.AppendLine("      y[s, i] ~ dbern(pr[s, i])")
            m.AppendLine("      logit(pr[s, i]) <- inprod(X[s, i, ], beta[s, ])")
        End If
        For k As Integer = 0 To withError.Count - 1
            Dim c As Integer = withError(k) + 1 + offset
            If Problem.ClassicalME Then
                m.AppendLine("      xo[s, i, " & k + 1 & "] ~ dnorm(X[s, i, " & c & "], metau[s, " & k + 1 & "])")
                m.AppendLine("      X[s, i, " & c & "] ~ dnorm(xmu[" & k + 1 & "], xtau[" & k + 1 & "])")
            Else
                m.AppendLine("      X[s, i, " & c & "] ~ dnorm(xo[s, i, " & k + 1 & "], metau[s, " & k + 1 & "])")
            End If
        Next
        m.AppendLine("    }")
        m.AppendLine("    beta[s, 1:K] ~ dmnorm(amean[], aprec[, ])")
        If Problem.Linear Then
            m.AppendLine("    sigma[s] ~ dunif(asig[1], asig[2])")
            m.AppendLine("    tau[s] <- 1 / (sigma[s] * sigma[s])")
        End If
        For k As Integer = 1 To withError.Count
            m.AppendLine("    mesd[s, " & k & "] ~ dunif(melo[" & k & "], mehi[" & k & "])")
            m.AppendLine("    metau[s, " & k & "] <- 1 / (mesd[s, " & k & "] * mesd[s, " & k & "])")
        Next
        If MonitoredIndex() = 0 Then
            m.AppendLine("    theta[s] <- inprod(w[], beta[s, ])")
        ElseIf Problem.Linear Then
            m.AppendLine("    theta[s] <- beta[s, " & MonitoredIndex() & "]")
        Else
            m.AppendLine("    theta[s] <- exp(beta[s, " & MonitoredIndex() & "])")
        End If
        m.AppendLine("  }")
        m.AppendLine("}")
        Return m.ToString.Replace(vbCrLf, vbLf)
    End Function

    ''' <summary>
    ''' The R script of the run: the problem's settings, then the computation (RBody).
    ''' </summary>
    Public Function RScript() As String
        Dim s As New Text.StringBuilder
        Dim dmean(), dcov(,), amean(), acov(,) As Double
        BetaPriorMoments(Problem.DesignPrior, dmean, dcov)
        BetaPriorMoments(AnalysisPriorInUse(), amean, acov)
        Dim p As Integer = Problem.nXVars
        Dim withError As List(Of Integer) = MEVars()
        Dim w As New List(Of Double)
        If Problem.ModelWithIntercept Then w.Add(0)
        w.AddRange(Problem.ThetaWeight)
        Dim center As New List(Of Double)
        Dim iscont As New List(Of String)
        For i As Integer = 0 To p - 1
            iscont.Add(RBool(Problem.XVar(i).IsCont))
            center.Add(IIf(Problem.XVar(i).IsCont And Val(Problem.XVar(i).CenteringValue & String.Empty) <> 0, Val(Problem.XVar(i).CenteringValue & String.Empty), 0))
        Next
        s.AppendLine("# " & Pkg.name & " run")
        s.AppendLine("wb <- " & RString(WinBUGSPath))
        s.AppendLine("option <- " & RString(userSelection.ToString))
        s.AppendLine("linear <- " & RBool(Problem.Linear))
        s.AppendLine("intercept <- " & RBool(Problem.ModelWithIntercept))
        s.AppendLine("p <- " & p)
        s.AppendLine("xmvn <- " & RBool(Problem.xIsMultivNormal))
        If Problem.xIsMultivNormal Then
            s.AppendLine("xmean <- " & RVector(Problem.XMeans))
            s.AppendLine("xcov <- " & RMatrix(Problem.XCov.x))
        End If
        s.AppendLine("iscont <- c(" & String.Join(", ", iscont) & ")")
        s.AppendLine("center <- " & RVector(center))
        s.AppendLine("dmean <- " & RVector(dmean))
        s.AppendLine("dcov <- " & RMatrix(dcov))
        s.AppendLine("amean <- " & RVector(amean))
        s.AppendLine("acov <- " & RMatrix(acov))
        If Problem.Linear Then
            s.AppendLine("dsig <- c(" & RNum(Problem.SigmaUnifBound(PriorType.Design, 0)) & ", " & RNum(Problem.SigmaUnifBound(PriorType.Design, 1)) & ")")
            Dim t As PriorType = IIf(Problem.MBL, PriorType.Analysis, PriorType.Design)
            s.AppendLine("asig <- c(" & RNum(Problem.SigmaUnifBound(t, 0)) & ", " & RNum(Problem.SigmaUnifBound(t, 1)) & ")")
        End If
        s.AppendLine("mej <- c(" & String.Join(", ", withError.Select(Function(j) CStr(j + 1))) & ")")
        s.AppendLine("melo <- " & RVector(withError.Select(Function(j) Val(Problem.XVar(j).LowerLimit))))
        s.AppendLine("mehi <- " & RVector(withError.Select(Function(j) Val(Problem.XVar(j).UpperLimit))))
        s.AppendLine("classical <- " & RBool(Problem.ClassicalME))
        s.AppendLine("w <- " & RVector(w))
        s.AppendLine("monitored <- " & MonitoredIndex())
        s.AppendLine("covgfixed <- " & RBool(CovgIsFixed))
        s.AppendLine("hpdlen <- " & RNum(Val(Problem.hpdlen & String.Empty)))
        s.AppendLine("hpdcovg <- " & RNum(Val(Problem.hpdcovg & String.Empty)))
        s.AppendLine("stat <- " & RString(StatisticName()))
        s.AppendLine("q <- " & RNum(Val(Problem.OutQuantile & String.Empty)))
        s.AppendLine("burnin <- " & Problem.BurnIn)
        s.AppendLine("gibbs <- " & Problem.Gibbs)
        s.AppendLine("xsize <- " & Problem.XSize)
        s.AppendLine("wbclear <- " & Problem.WBMemoryClear)
        s.AppendLine("n0 <- " & Problem.InitialSSize)
        s.AppendLine("step0 <- " & Problem.InitialStep)
        s.AppendLine("nmax <- " & Problem.MaxSSize)
        s.AppendLine("nlower <- " & Val(Problem.NLower & String.Empty))
        s.AppendLine("bisectional <- " & RBool(Problem.BisectionalSearch))
        s.AppendLine("nlist <- c(" & String.Join(", ", MySplit(Problem.NList)) & ")")
        s.AppendLine("previous <- c(" & String.Join(", ", RunResults.Select(Function(r) RString(r))) & ")")
        s.AppendLine("scatterfile <- " & RString(PlotFile("-scatterplot.pdf")))
        s.AppendLine("histfile <- " & RString(PlotFile("-Hist.pdf")))
        s.AppendLine("plotfile <- " & RString(Problem.PlotOutputFile))
        s.AppendLine("mfrow <- c(" & Val(Problem.PosteriorApproxMFRow & String.Empty) & ", " & Val(Problem.PosteriorApproxMFCol & String.Empty) & ")")
        s.AppendLine("validationsize <- " & Val(Problem.PosteriorApproxXSize & String.Empty))
        s.AppendLine("thetaname <- " & RString(theMonitoredParm()))
        s.Append(RBody)
        Return s.ToString.Replace(vbCrLf, vbLf)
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
  ns <- as.numeric(names(stats)); ok <- mets[ns > 0]; ns <- ns[ns > 0]
  if (settled && evaluate(n)) return(c(n, n))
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
        Dim extra As New List(Of String)
        extra.Add("ScriptLabel=" & Problem.ScriptLabel)
        extra.Add("EntryDate=" & Now.ToString("yyyy-MM-dd HH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture))
        extra.Add("OutputFile=" & Problem.OutputFile)
        extra.Add("ForValidation=" & validation)
        WriteOutputFile(Path.Combine(ScriptsDir, "s" & Now.Ticks & ".html"), False, extra)
    End Sub

    ''' <summary>
    ''' Runs the scripts selected in the script list, in the order shown, each to its output
    ''' file; a script is deleted after its run when asked. A failure shows ErrorMsg naming the
    ''' script; after the last one, its result window.
    ''' </summary>
    Public Sub RunScripts(ByVal list As ScriptsList)
        Dim selected As New List(Of Integer)
        For Each ns As Integer In list.ScriptsListBox.SelectedIndices
            selected.Add(ns)
        Next
        selected.Sort()
        For Each ns As Integer In selected
            Dim s As ScriptStructure = script(scriptindex(ns))
            ReadPreviousOutputFile(s.fname, s.IsForPosteriorApproxValidation)
            userSelection = previousUserSelection
            Problem.OutputFile = s.HtmlOutfile
            RunResults = New List(Of String)
            Dim ok As Boolean = ComputeProblem()
            If ok And Problem.DeleteScriptsAfterSubmission Then File.Delete(s.fname)
            If Not ok Or ns = selected(selected.Count - 1) Then ShowRunEnd(ok, s.lbl)
        Next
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
