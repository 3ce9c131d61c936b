' Fills the review form's labels, grids, list boxes and panels from the shared Problem settings,
' and records through small click handlers which section the user wants to revisit. On the first
' run (FirstLoad) every section is built and the panels are registered in MyPanel. On later runs
' only the sections matching ChangeParm are refreshed. userSelection splits the work:
' posterior-approximation validation fills only the validation panel, while the other options fill
' the prior, measurement-error, criterion and sample-size sections. ChangeFocus shows one MyPanel
' entry at a time and tracks it in ViewedPanel, and the click handlers set ChangeParm or
' Problem.RunNow before closing the dialog with OK.
Imports System.Text.RegularExpressions

Partial Public Class ProblemReviewal
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Sets Visible to True on each argument through late binding, so controls of different types
    ''' can be passed in one call; each argument must expose a Visible member or the call fails at
    ''' run time.
    ''' </summary>
    Private Sub MakeVisible(ByVal ParamArray tb() As Object)
        Dim obj As Object
        Dim i As Integer

        ' Walks the ParamArray in order; a call with no arguments does nothing.
        For i = 0 To tb.Length - 1
            obj = tb(i)
            obj.visible = True
        Next

    End Sub
#End Region

    ''' <summary>
    ''' FirstLoad and ChangeParm decide which sections are rebuilt, so a run after the user changed
    ''' one section redraws only that section and keeps what the other sections already show.
    ''' </summary>
    Private Sub ProblemReviewal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        ' Populates Review form with corresp. labels/textboxes values
        Dim i As Integer
        Dim j As Integer
        Dim XMatrix As MatrixStructure

        Dim outcome As String

        Dim outquantile As String = String.Empty
        Dim hpdtext As String = String.Empty
        Dim MB() As String = New String(1) {}

        ' MB holds a prefix and suffix that wrap the monitored coefficient in labels: a linear
        ' model shows "b(age)", while a logistic model shows "exp(b(age))".
        If Problem.Linear Then
            MB(0) = String.Empty
            MB(1) = String.Empty
        Else
            MB(0) = "exp("
            MB(1) = ")"
        End If

        If FirstLoad Then
            lblFamily.Text = IIf(Problem.Linear, "Linear Regression", "Logistic Regression")
            ' Only logistic models with multivariate normal X get this wording change;
            ' Regex.Replace leaves the label unchanged if the phrase is not present.
            If (Not Problem.Linear) And Problem.xIsMultivNormal Then
                lblLogitIntercept.Text = Regex.Replace(lblLogitIntercept.Text, "centering value", "mean")
            End If

            panelBG.SendToBack()

            Output.Text = Pkg.name + " Output"

            ' Sized to the number of X variables; the measurement-error section below fills its
            ' first j entries with XVar indices, so list box position k maps back to
            ' XVar(MeasErrorVarNo(k)).
            ReDim MeasErrorVarNo(Problem.nXVars - 1)

            ' panel docking formatting and text setting for all parts of the review
            ReDim FormName(ReviewalFormIndexCount - 1)
            ' Indexes 0 through 10 are written, so ReviewalFormIndexCount must be at least 11 or
            ' these assignments throw.
            FormName(0) = "Regression parameters prior distribution"
            FormName(1) = "Regression parameters / Analysis prior"
            FormName(2) = "Regression parameters / Design prior"
            FormName(3) = "Centering values"
            FormName(4) = "MCMC Settings"
            FormName(5) = "Measurement error"
            FormName(6) = "Outcome & Sample Sizes"
            FormName(7) = "Validation of Normal approximation to posterior distribution"
            FormName(8) = "Regression error"
            FormName(9) = "Sample size criterion"
            FormName(10) = "Independent data distribution"

            ' In validation mode the Register and Ok buttons are enabled during this first run.
            If userSelection = PgmOption.ValidatePosteriorApproximation Then
                Register.Enabled = True
                Ok.Enabled = True
            End If

        End If


        'if revisiting the problem, the next part is redundant
        If FirstLoad Or ChangeParm = ChangeRegParm.HPDCriterion Or ChangeParm = ChangeRegParm.AnalysisBetaPriors Or ChangeParm = ChangeRegParm.DesignBetaPriors Then
            PopulateScrollDownMenu()
            SelectAppropriateBetaPriorPanels()
        End If

        ' kx receives the number of X variables here, and the panel choice and the X distribution
        ' labels below compare it with 1.
        kx = Problem.nXVars


        'initial settings for all parts of the review
        If FirstLoad Then

            ' Grid columns for the design and analysis priors are always defined, and those for X
            ' only when X is multivariate normal; the copy and PopulatePrecTable calls further
            ' down fill these tables in the same run.
            DefineDataTableColumns(PriorType.Design, dgMeansD, dgPrecD, dtMD, dtPD, True)
            DefineDataTableColumns(PriorType.Analysis, dgMeansA, dgPrecA, dtMA, dtPA, True)
            If Problem.xIsMultivNormal Then
                DefineDataTableColumns(PriorType.Preposterior, dgMeansX, dgPrecX, dtMX, dtPX, True)
            End If

            'priors
            Me.includingAnIntercept.Visible = Problem.ModelWithIntercept
            Me.aincludingAnIntercept.Visible = Problem.ModelWithIntercept

            wbmemoryclear.Text = "Maximum number of iterations before memory clear: " + _
                CStr(Problem.WBMemoryClear)

            SelectAppropriateBetaPriorPanels()

            'panels
            MyPanel(4) = Me.panelMeasurementError
            ' MyPanel slots match the ChangeParm codes set by the click handlers (4 for
            ' measurement error, 7 for Button1, 10 for the X distribution), and ChangeFocus picks
            ' a panel by the same slot number.
            MyPanel(7) = Me.panelRegressionErrorTerm
            MyPanel(8) = Me.panelSSizeCriterion

            MyPanel(9) = Me.panelMCMCSettings
            MyPanel(5) = Me.panelMySSizes
            MyPanel(6) = Me.panelValidatePosteriorApprox
            MyPanel(1) = Me.panelCenteringValues
            ' A single normally distributed X gets the univariate panel. Otherwise the general X
            ' panel is used, with its normal sub-panel or its R-code sub-panel shown.
            If Problem.xIsMultivNormal And kx = 1 Then
                MyPanel(10) = panelXDistrnUnivariate
            Else
                MyPanel(10) = Me.panelXDistrn
                If Problem.xIsMultivNormal Then
                    panelXIsMultivNormal.Visible = True
                Else
                    panelMyRCode.Visible = True
                End If
            End If

            MuSymbol(PriorType.Design) = AnalysisBetaMuSymbol
            MuSymbol(PriorType.Analysis) = AnalysisBetaMuSymbol
            BetaDispersionLargeSymbol(PriorType.Design) = AnalysisBetacovprecLargeSymbol
            BetaDispersionLargeSymbol(PriorType.Analysis) = AnalysisBetacovprecLargeSymbol

            ' The other options open on slot 9 (MCMC settings), while validation mode below opens
            ' on slot 6.
            If userSelection <> PgmOption.ValidatePosteriorApproximation Then
                ChangeFocus(9)

                ' Builds a comma-separated list of names, for example "age, sex"; XVar(0) is read
                ' before the loop, so at least one X variable is required.
                XVarsList = Problem.XVar(0).name
                For i = 1 To Problem.nXVars - 1
                    XVarsList += ", " + Problem.XVar(i).name
                Next
                If Not Problem.ModelWithIntercept Then
                    Me.lblq.Text = "(q = p)"
                End If


                ' When X is not multivariate normal, the user's R object and code are shown and
                ' the button that changes the X distribution is hidden.
                If Problem.xIsMultivNormal = False Then
                    panelMyRCode.BringToFront()
                    ChangeXDistrn.Visible = False
                    lblMyXVar.Text = Problem.MyXObject
                    RCode.Text = Problem.MyRCode
                    RCode.Visible = True
                    RCode.Enabled = False
                    RCode.Enabled = True
                Else
                    MyPanel(10).BringToFront()
                End If

                lblX.Text = "X = (" + XVarsList + ")"

                ' The measurement-error change button appears only when NContVars() reports at
                ' least one continuous variable.
                btnChangeMeasurementError.Visible = (NContVars() > 0)

            Else
                ' Validation mode hides the menu, output, change and preposterior-size controls
                ' and relabels Ok as the step that proceeds.
                MenuItem1.Visible = False
                Output.Visible = False
                Change1.Visible = False
                lblXSize.Visible = False
                Ok.Text = "Proceed to Validation of Posterior Approximation >>"
                ChangeFocus(6)
            End If
        End If

        ' The Else branch near the end handles posterior-approximation validation; everything up
        ' to it belongs to the other options.
        If userSelection <> PgmOption.ValidatePosteriorApproximation Then

            'priors exc. betas
            lblU.Text = "~ Uniform(" + CType(Problem.SigmaUnifBound(PriorType.Design, 0), String) + ", " + CType(Problem.SigmaUnifBound(PriorType.Design, 1), String) + ")"
            ' lblU is rebuilt from the design bounds on every run, so the "[design prior]" tag
            ' added below does not pile up. For example, bounds 0 and 10 give "~ Uniform(0, 10)
            ' [design prior]".
            lblUAnalysis.Visible = Problem.MBL
            If Problem.MBL Then
                lblUAnalysis.Text = "~ Uniform(" + CType(Problem.SigmaUnifBound(PriorType.Analysis, 0), String) + ", " + CType(Problem.SigmaUnifBound(PriorType.Analysis, 1), String) + ")  [analysis prior]"
                lblU.Text += "  [design prior]"
            End If

            'reg. parms

            If FirstLoad Or ChangeParm = 10 Then
                ' Runs on the first load or after the X distribution was revisited (code 10).
                If Problem.xIsMultivNormal Then
                    ' A revisited problem fills the X grids from its stored state on first load.
                    ' Otherwise the means come from dtXMeans and the matrix grid is built from
                    ' XCov or XPrec, whichever the problem was defined through.
                    If FirstLoad And RevisitingProblem Then
                        PopulateXGridsWhenRevisitingProblem()
                    Else
                        CopyDataTable(dtXMeans, dtMX)
                        If Problem.XCovMatrixDefinedThroughCovariance Then
                            PopulatePrecTable(dtPX, Problem.XCov, dtXPrec)
                        Else
                            PopulatePrecTable(dtPX, Problem.XPrec, dtXPrec)
                        End If
                    End If

                    ' With one X variable the scalar boxes are used: the covariance form shows "m,
                    ' s" with the square marks for a variance, and the precision form shows "m, l"
                    ' without them.
                    If kx = 1 Then
                        x1Mean.Text = Problem.XMeans(0)
                        If Problem.XCovMatrixDefinedThroughCovariance Then
                            x1parms.Text = "m, s"
                            andSDorPrecision.Text = "and variance"
                            covPrecSymbol.Text = "s   ="
                            x1CovPrec.Text = CType(Problem.XCov.x(0, 0), String)
                            labelSquareA.Visible = True
                            labelSquareB.Visible = True
                        Else
                            x1parms.Text = "m, l"
                            andSDorPrecision.Text = "and precision"
                            covPrecSymbol.Text = "l ="
                            x1CovPrec.Text = CType(Problem.XPrec.x(0, 0), String)
                            labelSquareA.Visible = False
                            labelSquareB.Visible = False
                        End If

                    Else
                        ' The matrix symbol and its label position change with the chosen form,
                        ' "S" for covariance and "L" for precision.
                        If Problem.XCovMatrixDefinedThroughCovariance Then
                            lblCovPrecMatrix.Text = "and covariance matrix"
                            lblsmallSigmaLambda.Text = "S"
                            lblsmallSigmaLambda.Location = New Point(408, 0)
                            lblSigmaLambda.Text = ", S ="
                        Else
                            lblCovPrecMatrix.Text = "and precision matrix"
                            lblsmallSigmaLambda.Text = "L"
                            lblsmallSigmaLambda.Location = New Point(392, 0)
                            lblSigmaLambda.Text = ", L ="
                        End If

                        If Problem.XCovMatrixDefinedThroughCovariance Then
                            XMatrix = Problem.XCov
                        Else
                            XMatrix = Problem.XPrec
                        End If
                    End If
                End If

            End If

            'measurement error
            If FirstLoad Or ChangeParm = 4 Then
                ' Runs on the first load or after the measurement-error section was revisited
                ' (code 4).
                If NContVars() > 0 Then 'are any cont vars measured with error?

                    ' j counts the variables with measurement error and is the next free slot in
                    ' MeasErrorVarNo. For flags (false, true, true), the loop stores 1 and 2 and
                    ' ends with j = 2.
                    j = 0
                    MeasErrorVariablesList.Items.Clear()

                    For i = 0 To Problem.nXVars - 1
                        If Problem.XVar(i).WithMeasurementError Then
                            MeasErrorVarNo(j) = i
                            MeasErrorVariablesList.Items.Add(Problem.XVar(i).name)
                            j += 1
                        End If
                    Next

                    ' Every measurement-error detail label is shown only when at least one
                    ' variable carries error.
                    lblsigma.Visible = (j > 0)
                    MeasErrorVariablesList.Visible = (j > 0)
                    lblMEwith.Visible = (j > 0)
                    lblMEsigma.Visible = (j > 0)
                    lblmeU.Visible = (j > 0)
                    lblMEab.Visible = (j > 0)

                    If j = 0 Then
                        lblMeasurementError0.Text = "Each independent variable (" + XVarsList + ")"
                        lblMeasurementError1.Text = "is known exactly."
                    Else
                        lblMeasurementError0.Text = _
                            "One ore more independent variable(s) is measured with error, with mean = true value"
                        lblMeasurementError1.Text = "and s.d. around true value =       , namely"
                    End If

                    ' outcome is reused here to collect the names of the exactly measured
                    ' variables.
                    If j > 0 Then
                        lblOtherXVars.Visible = True
                        outcome = String.Empty
                        For i = 0 To Problem.nXVars - 1
                            If Not Problem.XVar(i).WithMeasurementError Then
                                If outcome.Length > 0 Then outcome += ", "
                                outcome += Problem.XVar(i).name
                            End If
                        Next
                        lblOtherXVars.Visible = (outcome.Length > 0)
                        If outcome.Length > 0 Then
                            ' A comma means more than one name, so plural wording is used: "age,
                            ' sex" gives "Other independent variables (age, sex) are measured
                            ' exactly.", and "sex" alone gives "sex is measured exactly."
                            If Regex.IsMatch(outcome, ",") Then
                                lblOtherXVars.Text = "Other independent variables (" + outcome + ") are measured exactly."
                            Else
                                lblOtherXVars.Text = outcome + " is measured exactly."
                            End If
                        End If

                        ' Index 0 exists because this branch needs j > 0, and every counted
                        ' variable was added to the list.
                        MeasErrorVariablesList.SelectedIndex = 0

                        ' The Classical/Berkson note is shown only when X is multivariate normal.
                        lblMEModel.Visible = Problem.xIsMultivNormal
                        If Problem.xIsMultivNormal Then
                            lblMEModel.Text = IIf(Problem.ClassicalME, "Classical", "Berkson") & " measurement error model will be used."
                        End If

                    Else
                        lblOtherXVars.Visible = False
                        lblMEModel.Visible = False
                    End If
                End If
            End If

            'sample size
            If FirstLoad Or ChangeParm = ChangeRegParm.HPDCriterion Then
                If userSelection = PgmOption.SSizeDetermination Then

                    ' Maps the criterion code to its display name and to the statistic the HPD
                    ' bound refers to. An unknown code leaves both strings empty, as they were
                    ' initialised.
                    Select Case Problem.Criterion
                        Case "ACC"
                            hpdtext = "Average Coverage"
                            outquantile = "HPD average"
                        Case "ALC"
                            hpdtext = "Average Length"
                            outquantile = "HPD average"
                        Case "MCC"
                            hpdtext = "Median Coverage"
                            outquantile = "HPD median"
                        Case "MLC"
                            hpdtext = "Median Length"
                            outquantile = "HPD median"
                        Case "MWOC"
                            hpdtext = "Modified Worst Outcome"
                            ' Multiplies the quantile by 100 and keeps at most four characters, so
                            ' an Outquantile of 0.75 gives "75th percentile for HPD".
                            outquantile = (RTrim(Mid(CType(100 * Problem.Outquantile, String), 1, 4))) + "th percentile for HPD"
                        Case "MBLACC"
                            hpdtext = "Mixed Bayesian/Likelihood Average Coverage"
                            outquantile = "HPD average"
                        Case "MBLALC"
                            hpdtext = "Mixed Bayesian/Likelihood Average Length"
                            outquantile = "HPD average"
                        Case "MBLMCC"
                            hpdtext = "Mixed Bayesian/Likelihood Median Coverage"
                            outquantile = "HPD median"
                        Case "MBLMLC"
                            hpdtext = "Mixed Bayesian/Likelihood Median Length"
                            outquantile = "HPD median"
                        Case "MBLMWOC"
                            hpdtext = "Mixed Bayesian/Likelihood Modified Worst Outcome"
                            outquantile = (RTrim(Mid(CType(100 * Problem.Outquantile, String), 1, 4))) + "th percentile for HPD"
                    End Select

                    lblCriterion.Text = "Minimal sample size satisfying " + hpdtext + " Criterion"

                    ' Whichever of length or coverage is not fixed gets the average, median or
                    ' percentile prefix. With fixed coverage, ALC reads "HPD average length: …".
                    If CovgIsFixed Then
                        lblhpdf.Text = outquantile + " length: " + Problem.hpdlen
                        lblhpde.Text = "HPD fixed coverage: " + Problem.hpdcovg
                    Else
                        lblhpdf.Text = "HPD fixed length: " + Problem.hpdlen
                        lblhpde.Text = outquantile + " coverage: " + Problem.hpdcovg
                    End If

                    ' A non-negative MonitoredParm indexes an X variable. A negative one falls
                    ' back to the user's theta expression, or to theMonitoredParm() when that
                    ' expression is empty.
                    If Problem.MonitoredParm >= 0 Then
                        lblMonitoredParm.Text = "Monitored regression parameter: " + MB(0) + "b(" + Problem.XVar(Problem.MonitoredParm).name + ")" + MB(1)
                    Else
                        If Problem.ThetaExpression.Length > 0 Then
                            lblMonitoredParm.Text = "Monitored regression parameter: " + Problem.ThetaExpression
                        Else
                            lblMonitoredParm.Text = "Monitored regression parameter: " + theMonitoredParm()
                        End If
                    End If

                ElseIf userSelection = PgmOption.MySSizes Then

                    ' Same three-way choice of monitored quantity as above, phrased for estimating
                    ' the outcome at the user's own sample sizes.
                    If Problem.MonitoredParm >= 0 Then
                        lblWhat.Text = UCFirst(Problem.Outcome) + " of HPD regions of fixed " _
                            + FixedParm(True) + " " + FixedParm(False) + " for regression parameter b(" + Problem.XVar(Problem.MonitoredParm).name + ") will be estimated"
                    Else
                        If Problem.ThetaExpression.Length > 0 Then
                            lblWhat.Text = UCFirst(Problem.Outcome) + " of HPD regions of fixed " _
                                + FixedParm(True) + " " + FixedParm(False) + " for " + Problem.ThetaExpression + " will be estimated"
                        Else
                            lblWhat.Text = UCFirst(Problem.Outcome) + " of HPD regions of fixed " _
                                + FixedParm(True) + " " + FixedParm(False) + " for " + theMonitoredParm() + " will be estimated"
                        End If
                    End If
                End If
            End If

            'betas
            If FirstLoad Or ChangeParm = ChangeRegParm.DesignBetaPriors Then

                'design
                If Problem.Linear Or Not Problem.DesignPrior.LogisticBetaPriorDefinedThroughInterval Then
                    ' Linear models and logistic priors given by mean and matrix are shown as
                    ' grids. Logistic priors given through intervals go to the Else part, which
                    ' lists odds-ratio ranges.
                    If FirstLoad And RevisitingProblem Then
                        PopulateBetaDesignGridsWhenRevisitingProblem()
                    Else
                        CopyDataTable(dtBetaDesignMeans, dtMD)
                        If Problem.DesignPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance Then
                            PopulatePrecTable(dtPD, Problem.DesignPrior.PriorCovarianceMatrix, dtBetaDesignPrec)
                        Else
                            PopulatePrecTable(dtPD, Problem.DesignPrior.PriorPrecisionMatrix, dtBetaDesignPrec)
                        End If
                    End If

                    If Problem.DesignPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance Then
                        betacovprecSmallSymbol.Text = "S"
                        DesignBetacovprecLargeSymbol.Text = ", S ="
                        andCovPrecMatrix.Text = "and covariance matrix"
                    Else
                        betacovprecSmallSymbol.Text = "L"
                        DesignBetacovprecLargeSymbol.Text = ", L ="
                        andCovPrecMatrix.Text = "and precision matrix"
                    End If
                Else
                    ' Parmname is read at i + 1, one step ahead of the XVar index i. If
                    ' Parmname(1) is "age" with interval 0.5 to 2, the item reads "exp(b(age)):
                    ' 0.5 to 2".
                    p00Design.Text = Problem.DesignPrior.LogisticBeta0PriorInterval.LowerLimit
                    p01Design.Text = Problem.DesignPrior.LogisticBeta0PriorInterval.UpperLimit

                    OddsRatioSummaryDesign.Items.Clear()
                    For i = 0 To Problem.nXVars - 1
                        outcome = "exp(b(" & Problem.Parmname(i + 1) & ")): " & Problem.DesignPrior.LogisticBetaPriorInterval(i).LowerLimit & " to " & Problem.DesignPrior.LogisticBetaPriorInterval(i).UpperLimit
                        OddsRatioSummaryDesign.Items.Add(outcome)
                    Next

                End If

                ' When the design priors are being revisited, slot ChangeParm of MyPanel is
                ' re-pointed to the panel matching how the prior is now defined, and the other
                ' panel is hidden.
                If ChangeParm = ChangeRegParm.DesignBetaPriors Then
                    If Problem.DesignPrior.LogisticBetaPriorDefinedThroughInterval Then
                        MyPanel(ChangeParm) = panelDesignBetaPriorsThroughIntervals
                        panelDesignBetaPriorsThroughIntervals.Visible = True
                        panelDesignBetaPriors.Visible = False
                    Else
                        MyPanel(ChangeParm) = panelDesignBetaPriors
                        panelDesignBetaPriors.Visible = True
                        panelDesignBetaPriorsThroughIntervals.Visible = False
                    End If
                End If
            End If

            'analysis
            If (FirstLoad Or ChangeParm = ChangeRegParm.AnalysisBetaPriors Or ChangeParm = ChangeRegParm.HPDCriterion) And Problem.MBL Then
                ' Analysis priors are shown only when Problem.MBL is set. They are also refreshed
                ' after a criterion change, besides a direct revisit of the analysis priors.
                If Problem.Linear Or Not Problem.AnalysisPrior.LogisticBetaPriorDefinedThroughInterval Then
                    If FirstLoad And RevisitingProblem Then
                        PopulateBetaAnalysisGridsWhenRevisitingProblem()
                    Else
                        CopyDataTable(dtBetaAnalysisMeans, dtMA)
                        If Problem.AnalysisPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance Then
                            PopulatePrecTable(dtPA, Problem.AnalysisPrior.PriorCovarianceMatrix, dtBetaAnalysisPrec)
                        Else
                            PopulatePrecTable(dtPA, Problem.AnalysisPrior.PriorPrecisionMatrix, dtBetaAnalysisPrec)
                        End If
                    End If

                    If Problem.AnalysisPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance Then
                        AnalysisBetacovprecSmallSymbol.Text = "S"
                        AnalysisBetacovprecLargeSymbol.Text = ", S ="
                        andAnalysisCovPrecMatrix.Text = "and covariance matrix"
                    Else
                        AnalysisBetacovprecSmallSymbol.Text = "L"
                        AnalysisBetacovprecLargeSymbol.Text = ", L ="
                        andAnalysisCovPrecMatrix.Text = "and precision matrix"
                    End If
                Else
                    p00Analysis.Text = Problem.AnalysisPrior.LogisticBeta0PriorInterval.LowerLimit
                    p01Analysis.Text = Problem.AnalysisPrior.LogisticBeta0PriorInterval.UpperLimit

                    OddsRatioSummaryAnalysis.Items.Clear()
                    For i = 0 To Problem.nXVars - 1
                        outcome = "exp(b(" & Problem.Parmname(i + 1) & ")): " & Problem.AnalysisPrior.LogisticBetaPriorInterval(i).LowerLimit & " to " & Problem.AnalysisPrior.LogisticBetaPriorInterval(i).UpperLimit
                        OddsRatioSummaryAnalysis.Items.Add(outcome)
                    Next
                End If

                ' Mirrors the design case: MyPanel slot ChangeParm follows the analysis prior's
                ' current definition.
                If ChangeParm = ChangeRegParm.AnalysisBetaPriors Then
                    If Problem.AnalysisPrior.LogisticBetaPriorDefinedThroughInterval Then
                        MyPanel(ChangeParm) = panelAnalysisBetaPriorsThroughIntervals
                        panelAnalysisBetaPriorsThroughIntervals.Visible = True
                        panelAnalysisBetaPriors.Visible = False
                    Else
                        MyPanel(ChangeParm) = panelAnalysisBetaPriors
                        panelAnalysisBetaPriors.Visible = True
                        panelAnalysisBetaPriorsThroughIntervals.Visible = False
                    End If
                End If
            End If

            If (FirstLoad And userSelection = PgmOption.MySSizes) Or ChangeParm = ChangeRegParm.SampleSizes Then
                ' Each single space in NList becomes ", ", so "20 40 60" displays as "20, 40, 60".
                lblForMySSizes.Text = "for sample size(s): " + Regex.Replace(Problem.NList, " ", ", ")
            End If

            ' Centering values are listed only for continuous variables, for example "age -> 50",
            ' and only when X is not multivariate normal or the X means were revisited.
            If (FirstLoad And Not Problem.xIsMultivNormal) Or ChangeParm = ChangeRegParm.XMeans Then
                lbContvars.Items.Clear()
                For i = 0 To Problem.nXVars - 1
                    If Problem.XVar(i).IsCont Then
                        lbContvars.Items.Add(Problem.XVar(i).name + " -> " + Problem.XVar(i).CenteringValue)
                    End If
                Next
            End If

        Else 'postappr
            htmlOut.Text = Problem.OutputFile
            nListInPosteriorApproxValidation.Text = Problem.NList
            PlotOutputFile.Text = Problem.PlotOutputFile
            ' Builds the validation note from the preposterior size and the plot grid, for example
            ' "3 x 2 plots per page".
            PosteriorApproxValidationNote.Text = "over a randomly selected set of " + Problem.PosteriorApproxXSize + " possible outcomes." + vbCrLf + _
                "Approximating normal densities will be overimposed on histograms (" + Problem.PosteriorApproxMFRow + " x " + Problem.PosteriorApproxMFCol + " plots per page) and saved to output file"

            ' The same sign rule as MonitoredParm elsewhere: negative uses theMonitoredParm(),
            ' non-negative names the X variable's coefficient.
            If Problem.MonitoredParm < 0 Then
                PosteriorApproxMonitoredParm.Text = theMonitoredParm()
            Else
                PosteriorApproxMonitoredParm.Text = "b(" + Problem.XVar(Problem.MonitoredParm).name + ")"
            End If
        End If

        ' Runs on the first load or after the MCMC settings were revisited, and in every program
        ' mode.
        If FirstLoad Or ChangeParm = ChangeRegParm.MCMCChainLength Then

            lblGibbs.Text = CStr(Problem.Gibbs) + " iterations will be monitored after a" + _
                " burn-in of " + CType(Problem.BurnIn, String) + " iterations"
            lblXSize.Text = "Preposterior sample size: " + CType(Problem.XSize, String)

            ' The search settings matter only for sample-size determination, so the other modes
            ' skip them.
            If userSelection = PgmOption.SSizeDetermination Then
                lblN0.Text = "Initial sample size: " + CStr(Problem.InitialSSize)
                lblStep0.Text = "Initial step: " + CStr(Problem.InitialStep)
                lblMaxSS.Text = "Maximum feasible sample size: " + CStr(Problem.MaxSSize)

                lblSearchAlgorithm.Text = IIf(Problem.BisectionalSearch, "Bisectional search algorithm", "Model-based search algorithm")
                lblLowerSampleSize.Text = "Lower sample size to estimate: " + Problem.NLower
            End If

        End If

        ' Selects the first drop-down entry and shows its section. FirstLoad is cleared last, so
        ' every first-load branch above has already run in this call.
        If FirstLoad Then
            MenuIndexDropDownList.Text = CType(MenuIndexDropDownList.Items(0), String)
            ChangeFocusCall(MenuIndexDropDownList.Text)

            FirstLoad = False
        End If
    End Sub

    Private Sub Change1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Change1.Click
        ' Each Change handler records which section to revisit in ChangeParm, then sets
        ' DialogResult, which closes a modally shown form with OK and leaves ChangeParm for
        ' whoever handles the result.
        ChangeParm = ChangeRegParm.MCMCChainLength
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnChangeDesignPrior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnChangeDesignPrior.Click, btnChangeDesignPriorThroughIntervals.Click
        ' revisits the prior distributions for beta and sigma (ReviewPriorsB)
        ChangeParm = ChangeRegParm.DesignBetaPriors
        ' Shared by the matrix-form and interval-form design prior buttons, so both lead to the
        ' same revisit code.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button1.Click
        ChangeParm = 7
        ' Code 7 is the MyPanel slot registered for the regression error term panel.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub ChangeXDistrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ChangeXUnivariateDistrn.Click, ChangeXDistrn.Click
        ' revisits the distribution of x
        ChangeParm = 10
        ' Code 10 is the X distribution slot and is shared by the univariate and general change
        ' buttons; the X grids above refresh on this code.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnChangeMeasurementError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnChangeMeasurementError.Click
        ' revisits the measurement error model section
        ChangeParm = 4
        ' Code 4 makes the measurement-error block above rebuild its list and labels.
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Hides the currently shown panel and shows slot focus. A negative ViewedPanel means no panel
    ''' is shown yet, and asking for the shown panel does nothing. MyPanel(focus) must already be
    ''' assigned.
    ''' </summary>
    Private Sub ChangeFocus(ByVal focus As Integer)
        If ViewedPanel = focus Then Exit Sub
        If ViewedPanel >= 0 Then MyPanel(ViewedPanel).Visible = False
        ViewedPanel = focus
        MyPanel(ViewedPanel).Visible = True

    End Sub

    ''' <summary>
    ''' Shows both labels and gives them the same text, keeping a pair of cells in step.
    ''' </summary>
    Private Sub DisplayValueInTwoCells(ByVal lbl1 As Label, ByVal lbl2 As Label, ByVal txt As String)
        ' Displays value in text within lbl1 and its cousin in lbl2
        lbl1.Visible = True
        lbl2.Visible = True
        lbl1.Text = txt
        lbl2.Text = txt
    End Sub

    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Ok.Click
        ' Outside validation mode an output file must be chosen first; otherwise only a message is
        ' shown and the dialog stays open.
        If userSelection <> PgmOption.ValidatePosteriorApproximation And Not DefinedStr(Problem.Outfile) Then
            MsgBox("Please first select Output File location through top-left menu", MsgBoxStyle.Information, "Output File location")
        Else
            ' RunNow and ReviewingParms are set before DialogResult closes the form, so they are
            ' in place when the dialog returns OK.
            Problem.RunNow = True
            ReviewingParms = False
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

End Class
