Imports System.IO
Imports System.Text.RegularExpressions

Partial Module Main

    ' The forms of the problem being defined. Each is kept, so that the review's Change buttons
    ' reopen it with the values entered (the forms load their fields once, on FirstLoad).
    Private frmXDistrn As PrecisionMatrix
    Private frmRCode As MyGenRCode
    Private frmDesignPrior As PrecisionMatrix
    Private frmAnalysisPrior As PrecisionMatrix
    Private frmSigma(1) As RegressionError
    Private frmME As MeasurementError
    Private frmCV As CenteringValues
    Private frmCriterion As Criterion
    Private frmMySSizes As MySampleSizes
    Private frmNValues As nvalues
    Private frmTech As TechSSize
    Private frmPAV As PosteriorApproxValidation
    Private frmReview As ProblemReviewal
    Public frmWelcome As Welcome

    ''' <summary>
    ''' Goes on with the option chosen on Welcome.
    ''' </summary>
    Public Sub Dispatch()
        ' The scripts run only when the script list was closed with OK.
        If Problem.RunFromScripts Then
            If frmWelcome.ScriptsList.DialogResult = DialogResult.OK Then
                RunScripts(frmWelcome.ScriptsList)
                Exit Sub
            End If
        End If
        Select Case userSelection
            Case PgmOption.SSizeDetermination, PgmOption.MySSizes
                If RevisitingProblem Then
                    ' A finished problem comes back to the review; a change and Ok run it anew.
                    ClearForms()
                    RunResults = New List(Of String)
                Else
                    DefineProblem()
                End If
                ReviewProblem()
                RunOrRegister()
            Case PgmOption.ValidatePosteriorApproximation
                DefineValidation()
                ReviewProblem()
                RunOrRegister()
            Case PgmOption.ResumePreviousProblem
                ResumeRun()
        End Select
    End Sub

    ''' <summary>
    ''' Shows a definition form modally; a form closed without its Next button ends the program.
    ''' </summary>
    Private Sub ShowModal(ByVal f As Form)
        If f.ShowDialog() <> DialogResult.OK Then End
    End Sub

    ''' <summary>
    ''' Shows the definition forms of a new problem in order.
    ''' </summary>
    Public Sub DefineProblem()
        ClearForms()
        RunResults = New List(Of String)
        Todo = Action.feedingXColumnNames
        ShowModal(New RegressionModel)
        AllocateProblem()

        dtXVarnames = New DataTable("XVarnames")
        ShowModal(New XVarnames)
        SetParmnames()

        DefineXDistribution()
        ShowDesignPrior()
        If Problem.Linear Then ShowSigmaPrior(PriorType.Design)
        If NContVars() > 0 Then ShowMeasurementError()
        If Not Problem.xIsMultivNormal And NContVars() > 0 Then ShowCenteringValues()
        ShowCriterionOrSampleSizes()
        If userSelection = PgmOption.MySSizes Then ShowNValues()
        If Problem.MBL Then ShowAnalysisPrior()
        ShowTechSSize()
    End Sub

    ''' <summary>
    ''' Forgets the forms of an earlier problem, so that the next one starts from new forms.
    ''' </summary>
    Public Sub ClearForms()
        frmXDistrn = Nothing
        frmRCode = Nothing
        frmDesignPrior = Nothing
        frmAnalysisPrior = Nothing
        frmSigma = New RegressionError(1) {}
        frmME = Nothing
        frmCV = Nothing
        frmCriterion = Nothing
        frmMySSizes = Nothing
        frmNValues = Nothing
        frmTech = Nothing
        frmPAV = Nothing
        frmReview = Nothing
    End Sub

    ''' <summary>
    ''' Sizes the arrays of a problem of nXVars independent variables, as the forms index them.
    ''' </summary>
    Public Sub AllocateProblem()
        Dim n As Integer = Problem.nXVars
        Dim K As Integer = n + IIf(Problem.ModelWithIntercept, 1, 0)
        ReDim Problem.XVar(n - 1)
        For i As Integer = 0 To n - 1
            Problem.XVar(i).name = String.Empty
            Problem.XVar(i).IsCont = True
            Problem.XVar(i).CenteringValue = String.Empty
            Problem.XVar(i).LowerLimit = String.Empty
            Problem.XVar(i).UpperLimit = String.Empty
        Next
        ReDim Problem.ThetaWeight(n - 1)
        ReDim Problem.XMeans(n - 1)
        ReDim Problem.SigmaUnifBound(2, 1)
        ReDim Problem.DesignPrior.PriorMean(K - 1)
        ReDim Problem.AnalysisPrior.PriorMean(K - 1)
        ReDim Problem.DesignPrior.LogisticBetaPriorInterval(n - 1)
        ReDim Problem.AnalysisPrior.LogisticBetaPriorInterval(n - 1)
        For i As Integer = 0 To n - 1
            Problem.DesignPrior.LogisticBetaPriorInterval(i).LowerLimit = String.Empty
            Problem.DesignPrior.LogisticBetaPriorInterval(i).UpperLimit = String.Empty
            Problem.AnalysisPrior.LogisticBetaPriorInterval(i).LowerLimit = String.Empty
            Problem.AnalysisPrior.LogisticBetaPriorInterval(i).UpperLimit = String.Empty
        Next
        Problem.DesignPrior.LogisticBeta0PriorInterval.LowerLimit = String.Empty
        Problem.DesignPrior.LogisticBeta0PriorInterval.UpperLimit = String.Empty
        Problem.AnalysisPrior.LogisticBeta0PriorInterval.LowerLimit = String.Empty
        Problem.AnalysisPrior.LogisticBeta0PriorInterval.UpperLimit = String.Empty
    End Sub

    ''' <summary>
    ''' Parameter names: "Intercept" when the model has one, then the variable names.
    ''' </summary>
    Public Sub SetParmnames()
        Problem.Parmname = New ArrayList
        If Problem.ModelWithIntercept Then Problem.Parmname.Add("Intercept")
        For i As Integer = 0 To Problem.nXVars - 1
            Problem.Parmname.Add(Problem.XVar(i).name)
        Next
    End Sub

    ''' <summary>
    ''' X multivariate normal: means and matrix in PrecisionMatrix. Otherwise the user's R code,
    ''' checked once in R until it gives a numeric matrix of nXVars columns.
    ''' </summary>
    Private Sub DefineXDistribution()
        If Problem.xIsMultivNormal Then
            If frmXDistrn Is Nothing Then
                dtXMeans = New DataTable("XMeans")
                dtXPrec = New DataTable("XPrec")
                frmXDistrn = New PrecisionMatrix
                frmXDistrn.Topic = PriorType.Preposterior
            End If
            ShowModal(frmXDistrn)
        Else
            If frmRCode Is Nothing Then frmRCode = New MyGenRCode
            Do
                ShowModal(frmRCode)
                Dim msg As String = CheckUserRCode()
                If msg.Length = 0 Then Exit Do
                MsgBox(msg, MsgBoxStyle.Critical, "R code")
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Runs the user's R code in R with N = 100. Empty when it yields a numeric matrix of nXVars
    ''' columns; then MyXObject is the object named on its last line and columns holding only 0
    ''' and 1 are dichotomous. Otherwise R's message.
    ''' </summary>
    Public Function CheckUserRCode() As String
        Dim dir As String = NewRunFolder()
        WriteTextFile(Path.Combine(dir, "x.R"), Problem.MyRCode & vbLf)
        WriteTextFile(Path.Combine(dir, "check.R"), _
            "N <- 100" & vbLf & _
            "X <- as.matrix(source('x.R', local = TRUE)$value)" & vbLf & _
            "if (!is.numeric(X) || ncol(X) != " & Problem.nXVars & ") stop('the last line of the code must give a numeric matrix of " & Problem.nXVars & " column(s)')" & vbLf & _
            "writeLines(as.character(apply(X, 2, function(v) all(v %in% c(0, 1)))), 'dichotomous.txt')" & vbLf)
        If RunR(dir, "check.R", "check.Rout") <> 0 Or Not File.Exists(Path.Combine(dir, "dichotomous.txt")) Then
            Return "Your R code failed:" & vbCrLf & RErrorMessage(Path.Combine(dir, "check.Rout"))
        End If
        Dim dichotomous() As String = ReadTextLines(Path.Combine(dir, "dichotomous.txt"))
        For i As Integer = 0 To Problem.nXVars - 1
            Problem.XVar(i).IsCont = Not CBool(dichotomous(i))
        Next
        Dim lines() As String = Problem.MyRCode.Trim.Split(New Char() {vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Problem.MyXObject = Regex.Replace(lines(lines.Length - 1).Trim, "^([\w.]+)\s*(<-|=)[^=].*$", "$1")
        Return String.Empty
    End Function

    Private Sub ShowDesignPrior()
        If frmDesignPrior Is Nothing Then
            dtBetaDesignMeans = New DataTable("BetaDesignMeans")
            dtBetaDesignPrec = New DataTable("BetaDesignPrec")
            nCandidatePriorThroughIntervals = 0
            frmDesignPrior = New PrecisionMatrix
            frmDesignPrior.Topic = PriorType.Design
        End If
        ShowModal(frmDesignPrior)
    End Sub

    Private Sub ShowAnalysisPrior()
        If frmAnalysisPrior Is Nothing Then
            dtBetaAnalysisMeans = New DataTable("BetaAnalysisMeans")
            dtBetaAnalysisPrec = New DataTable("BetaAnalysisPrec")
            frmAnalysisPrior = New PrecisionMatrix
            frmAnalysisPrior.Topic = PriorType.Analysis
        End If
        ShowModal(frmAnalysisPrior)
        If Problem.Linear Then ShowSigmaPrior(PriorType.Analysis)
    End Sub

    Private Sub ShowSigmaPrior(ByVal topic As PriorType)
        If frmSigma(topic) Is Nothing Then
            frmSigma(topic) = New RegressionError
            frmSigma(topic).Topic = topic
        End If
        ShowModal(frmSigma(topic))
    End Sub

    Private Sub ShowMeasurementError()
        If frmME Is Nothing Then frmME = New MeasurementError
        ShowModal(frmME)
    End Sub

    Private Sub ShowCenteringValues()
        If frmCV Is Nothing Then frmCV = New CenteringValues
        ShowModal(frmCV)
    End Sub

    Private Sub ShowCriterionOrSampleSizes()
        If userSelection = PgmOption.SSizeDetermination Then
            If frmCriterion Is Nothing Then frmCriterion = New Criterion
            ShowModal(frmCriterion)
        Else
            If frmMySSizes Is Nothing Then frmMySSizes = New MySampleSizes
            ShowModal(frmMySSizes)
        End If
    End Sub

    Private Sub ShowNValues()
        If frmNValues Is Nothing Then frmNValues = New nvalues
        ShowModal(frmNValues)
    End Sub

    Private Sub ShowTechSSize()
        If frmTech Is Nothing Then frmTech = New TechSSize
        ShowModal(frmTech)
        If userSelection = PgmOption.ValidatePosteriorApproximation Then
            If frmPAV Is Nothing Then frmPAV = New PosteriorApproxValidation
            ShowModal(frmPAV)
        End If
        If Problem.SaveSettingsAsDefault Then SaveSettings()
    End Sub

    ''' <summary>
    ''' The review: shown again after each Change, once the matching forms were reopened, until Ok
    ''' (run now) or Register (run later).
    ''' </summary>
    Public Sub ReviewProblem()
        ReviewingParms = True
        If frmReview Is Nothing Then frmReview = New ProblemReviewal
        Do
            ShowModal(frmReview)
            If Not ReviewingParms Then Exit Do
            ChangeSection(ChangeParm)
        Loop
    End Sub

    ''' <summary>
    ''' Reopens the form(s) of the review section that the Change button names.
    ''' </summary>
    Public Sub ChangeSection(ByVal code As Integer)
        Select Case code
            Case ChangeRegParm.AnalysisBetaPriors
                ShowAnalysisPrior()
            Case ChangeRegParm.XMeans
                ShowCenteringValues()
            Case ChangeRegParm.DesignBetaPriors
                ShowDesignPrior()
            Case ChangeRegParm.HPDCriterion
                Dim wasMBL As Boolean = Problem.MBL
                ShowCriterionOrSampleSizes()
                If Problem.MBL And Not wasMBL Then ShowAnalysisPrior()
            Case 4
                ShowMeasurementError()
            Case ChangeRegParm.SampleSizes, ChangeRegParm.PostApproxSampleSize
                ShowNValues()
            Case 7
                ShowSigmaPrior(PriorType.Design)
                If Problem.MBL Then ShowSigmaPrior(PriorType.Analysis)
            Case ChangeRegParm.MCMCChainLength
                ShowTechSSize()
            Case 10
                DefineXDistribution()
        End Select
    End Sub

    ''' <summary>
    ''' After the review: the run, or the problem registered as a script for later.
    ''' </summary>
    Private Sub RunOrRegister()
        If userSelection <> PgmOption.ValidatePosteriorApproximation Then Problem.OutputFile = Problem.Outfile
        If Problem.RunNow Then
            RunProblem()
        Else
            RegisterProblem()
        End If
    End Sub

End Module
