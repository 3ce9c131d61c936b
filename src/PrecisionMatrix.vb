' Lets the user define either the prior mean vector and covariance or precision matrix of the
' regression parameters (Design or Analysis topic), or the means and covariance or precision of
' the predictors (Preposterior topic). For logistic problems it also offers a second path, where
' each slope gets an odds-ratio interval and the intercept gets a probability interval. On load
' the grids are bound to Main tables chosen by Topic and filled from the stored problem, from
' defaults, or from a record read from a library of earlier settings. While editing, the grid
' shows one matrix at a time (EntryMode), and A keeps a stored copy per mode so that inverting or
' switching can move between covariance and precision. Compute_Click checks the entries and
' positive definiteness, then writes the matrix last entered plus its inverse into Main.Problem.
' btnOkThroughOddsRatioIntervals_Click checks and saves the interval path instead.
Option Strict Off
Option Explicit On
Imports System.Text.RegularExpressions

Partial Public Class PrecisionMatrix

    'form variables
    Public FirstLoad As Boolean = True
    Public ActiveI As Integer = 0
    Public ActiveJ As Integer = 0

    '0 is Lambda; 1 is Sigma
    Public EntryMode As Integer
    ''' <summary>
    ''' Mode of the matrix the user last typed or imported. Compute_Click saves that matrix as
    ''' entered and derives the other by inversion, while EntryMode only says which matrix the grid
    ''' shows right now.
    ''' </summary>
    Public EntryModeWithLastChange As Integer
    'purpose: 3 possibilites: Analysis kappa or precision or covariance matrix or lambda matrix
    Public Topic As Integer
    ''' <summary>
    ''' Set at load to the number of regression parameters for Design and Analysis, or the number of
    ''' predictors for Preposterior. Matrix loops run over rows 0..K-1 and grid columns 1..K.
    ''' </summary>
    Public K As Integer 'matrix dimension
    'vector corresponding to Sigma's diagonal
    Public A(1) As SigmaLambdaStructure
    ''' <summary>
    ''' Built at load: the intercept name first when there is one, then "b(name)" for each slope.
    ''' For Preposterior it holds the plain predictor names.
    ''' </summary>
    Public dimname As New ArrayList
    'pour stocker le nombre de décimales
    Public NDigits As Integer
    ''' <summary>
    ''' Passed to PopUpErrorMsg when an inversion fails and set back to False right after.
    ''' </summary>
    Public AnyCommaInNumericEntry As Boolean = False


    'noms des moyennes
    Private PreviousMoments() As Main.PreviousMomentsStructure
    'correspondance between PreviousDistrns index and the actual number of xvars
    Private PreviousMatchingVarnameIndex(,) As Integer

    ''' <summary>
    ''' Points at one of Main's tables, chosen by Topic at load, so grid edits land directly in that
    ''' shared table. Column 0 holds the row label and column 1 the mean.
    ''' </summary>
    Private dtMeans As DataTable
    ''' <summary>
    ''' Column 0 holds the row label and columns 1..K hold the matrix row, so matrix entry (i, j)
    ''' lives at Rows(i)(j + 1). Example: entry (0, 2) sits in Rows(0)(3).
    ''' </summary>
    Private dtPrec As DataTable
    Private dtXVarnames As DataTable


    ''' <summary>
    ''' A matrix paired with a flag that says whether it has been filled since load or since the
    ''' last clear.
    ''' </summary>
    Public Structure SigmaLambdaStructure
        Dim Defined As Boolean
        Dim mat As MatrixStructure
    End Structure

    ''' <summary>
    ''' dimension is the logical size. x may be allocated larger, as IsPositiveDefinite does, and
    ''' Det and SubMatrix read only the top-left dimension-by-dimension block.
    ''' </summary>
    Public Structure MatrixStructure
        Dim dimension As Integer
        'Matrix composants
        Dim x(,) As Double
    End Structure

    Public Structure valueNatureStructure
        Dim original As Double
        Dim defined As Boolean
    End Structure

    ''' <summary>
    ''' Indexed by MyView.Show and MyView.Hide, so PreviousLabelsAction can check one entry and
    ''' uncheck the other.
    ''' </summary>
    Private menuPreviousLabels(1) As MenuItem

    ''' <summary>
    ''' Grid coordinates in which col counts the label column as 0, so matrix column j is grid
    ''' column j + 1.
    ''' </summary>
    Public Structure PreviousCellStructure
        Dim col As Integer
        Dim row As Integer
    End Structure

    ''' <summary>
    ''' One remembered cell per grid, so the means grid and the matrix grid are tracked separately.
    ''' </summary>
    Public Structure LastClickedStructure
        Dim dgMeans As PreviousCellStructure
        Dim dgPrec As PreviousCellStructure
    End Structure

    ''' <summary>
    ''' Last dgPrec cell that dgPrec_CurrentCellChanged accepted. When the current cell moves, its
    ''' value is mirrored across the diagonal, and a click on the label column falls back to it.
    ''' </summary>
    Private PreviousCell As PreviousCellStructure
    ''' <summary>
    ''' Filled by the MouseDown handlers so that CurrentCellChanged can tell a mouse click on a cell
    ''' from keyboard movement. The value -1 means no click yet.
    ''' </summary>
    Private LastClicked As LastClickedStructure
    ''' <summary>
    ''' Last lower-triangle cell entered, or the mirror cell written by EnsureCovPrecSymetry.
    ''' </summary>
    Private LastVisited As LastClickedStructure

    'DEFINE CONTEXT
    '*******************************************
    Private UpperTriangularEditable As Boolean = False
    ''' <summary>
    ''' Raised only while UnselectDGPrecCurrentCell moves the current cell to (0, 0).
    ''' CurrentCellChanged then still mirrors the last cell but skips its redirection rules for that
    ''' move.
    ''' </summary>
    Private SpecialPermission As Boolean = False
    '*******************************************

    Public EntereddgCellThroughClick As Boolean = False
    Public MonitoringdgCellEntranceMode As Boolean = True
    Public MonitoringdgCurrentCellChange As Boolean = True
    Public MonitoringEntranceIndgMeans As Boolean = True
    Public Hovered As Boolean = False

    '*******************************
    'Logistic beta prior defined through 95% intervals
    'Purpose: to allow the user to define prior by determining 95% prior 
    'intervals for exp(beta(i)) rather than define the multivariate
    'normal distribution
    Public PriorDefinedThroughIntervals As Boolean = False
    ''' <summary>
    ''' Index of the slope whose odds-ratio limits are shown in OddsRatio0 and OddsRatio1. The value
    ''' -1 means none, which makes UpdateOddsRatioSummary rebuild the whole list instead of one
    ''' line.
    ''' </summary>
    Public CurrentLogisticBetaPriorIntervalIndex As Integer = -1
    ''' <summary>
    ''' Turned off while OddsRatioSummary_SelectedIndexChanged fills the two limit boxes, so their
    ''' TextChanged handlers do not write the same values straight back and rebuild the summary.
    ''' </summary>
    Public MonitoringLogisticBetaPriorIntervalChanges As Boolean = True
    Private Const PriorDefinedThroughIntervalsByDefault As Boolean = True
    '****************************************************

    Private ModelWithIntercept As Boolean

    ''' <summary>
    ''' InitializeComponent creates the controls, so any code that touches them must run after it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Form load"
    ''' <summary>
    ''' Setup order matters here. The tables are bound and their rows created first, then the
    ''' library of earlier settings is read, then stored values are copied into rows that now exist.
    ''' A is allocated last, because the selection at 429 and StoreEntries at 433 both write into
    ''' it.
    ''' </summary>
    Private Sub PrecMatrix_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, j, l As Integer
        Dim prevdistrnIndex As Integer = -1

        If FirstLoad Then
            ' Logistic problems always get an intercept here, while linear ones follow the problem
            ' setting. This flag decides the extra Intercept row in PopulateDataGrids and how
            ' records are matched in ReadPreviousMomentsFile.
            ModelWithIntercept = IIf(Main.Problem.Linear, Main.Problem.ModelWithIntercept, True)
            If Not Main.Problem.Linear And Main.Problem.xIsMultivNormal Then lblLogitIntercept.Text = Regex.Replace(lblLogitIntercept.Text, "centering value", "mean")
            Panel1.BringToFront()

            ' Sigma is the default. The topic-specific code below switches to Lambda when a
            ' revisited prior was stored through its precision matrix.
            EntryMode = Main.MType.SIGMA
            EntryModeWithLastChange = EntryMode
            ' PreviousCell starts at (0, 0), the label column. The -1 values below mean that no
            ' dgPrec cell has been clicked or visited yet.
            PreviousCell.col = 0
            PreviousCell.row = 0
            LastClicked.dgPrec.row = -1
            LastClicked.dgPrec.col = -1
            LastVisited.dgPrec.row = -1
            LastVisited.dgPrec.col = -1


            ' Each topic binds dtMeans and dtPrec to a different pair of Main tables. Every later
            ' write to the grids goes into the pair bound here.
            If Topic = Main.PriorType.Analysis Then
                lblWhichPrior.Text = "Analysis prior"
                Me.Text = "(Analysis) Regression parameter(s) prior distribution"
                dtMeans = Main.dtBetaAnalysisMeans
                dtPrec = Main.dtBetaAnalysisPrec
                lblOR0.Text = Regex.Replace(lblOR0.Text, "prior", "analysis prior")
                lblOR.Text = Regex.Replace(lblOR.Text, "prior", "analysis prior")

            ElseIf Topic = Main.PriorType.Design Then
                Me.Text = "Regression parameter(s) prior distribution"
                dtMeans = Main.dtBetaDesignMeans
                dtPrec = Main.dtBetaDesignPrec
                ' Called only for the Design topic, before PopulateDataGrids reads row names from
                ' Main.MyColumnType.
                Main.DefineColumnTypes(1) 'this define the properties of all df table columns
                Main.DefineColumnTypes(2)

            ElseIf Topic = Main.PriorType.Preposterior Then
                lblWhichPrior.Text = "Preposterior distribution of the data"
                Me.Text = "Data means and covariance/precision matrix"
                dtMeans = Main.dtXMeans
                dtPrec = Main.dtXPrec
            End If

            Dim MakeGraphVisible As Boolean
            ' For a logistic Design or Analysis prior the interval button appears. The design
            ' prior opens on the interval panel, while the analysis prior does so only when its
            ' design prior was defined through intervals. The matrix menu stays disabled while the
            ' interval panel is in front.
            If Main.Problem.Linear = False And (Topic = Main.PriorType.Design Or Topic = Main.PriorType.Analysis) Then
                btnRatherThroughIntervals.Visible = True
                If Topic = Main.PriorType.Design Then
                    MakeGraphVisible = True
                Else
                    MakeGraphVisible = Main.Problem.DesignPrior.LogisticBetaPriorDefinedThroughInterval
                End If
                If MakeGraphVisible Then
                    panelOddsRatioPriorIntervals.BringToFront()
                Else
                    Panel1.BringToFront()
                End If
                mnuEditMatrix.Enabled = Not MakeGraphVisible
            End If

            ' Column setup has to come before PopulateDataGrids. Both must come before the Rows(i)
            ' writes further down, because the rows are created there.
            DefineDataTableColumns(Topic, dgMeans, dgPrec, dtMeans, dtPrec, False) 'define likely display proporties of particular columns
            PopulateDataGrids()

            'description of previous models
            ReDim PreviousMoments(Main.max.nprevious)
            ' Both arrays must be sized before ReadPreviousMomentsFile or ReadPreviousXDistrnsFile
            ' fill slots 0 up to max.nprevious - 1. The second dimension maps each current
            ' predictor to its position in a stored record.
            ReDim PreviousMatchingVarnameIndex(Main.max.nprevious, Main.Problem.nXVars - 1)
            ' These two assignments let PreviousLabelsAction treat the show and hide items as a
            ' pair indexed by the view value.
            menuPreviousLabels(MyView.Show) = mnuPreviousLabelsShow
            menuPreviousLabels(MyView.Hide) = mnuPreviousLabelsHide

            If Topic = Main.PriorType.Design Then
                ' CandidateLogitPrior gets max.nprevious slots here. ReadPreviousListLogit stops
                ' adding candidates once that count is reached.
                ReDim Main.CandidateLogitPrior(Main.max.nprevious - 1)
                K = Main.Problem.Parmname.Count

                ' Linear and logistic design priors are read from different library files.
                Dim libfile As String = IIf(Main.Problem.Linear, Main.Previous.Design.linear, Main.Previous.Design.logistic)
                ReadPreviousMomentsFile(libfile)

                'add Model intercept
                If ModelWithIntercept Then
                    ' With an intercept, Parmname(0) is added as it stands and the slopes start at
                    ' index 1. Example: K = 3 gives dimname = Parmname(0), b(Parmname(1)),
                    ' b(Parmname(2)).
                    j = 1
                    dimname.Add(Main.Problem.Parmname(0))
                Else
                    j = 0
                End If
                'add slopes
                For i = j To K - 1
                    dimname.Add("b(" & Main.Problem.Parmname(i) & ")")
                Next i

                'If design prior for logisic has been defined through 
                'prior credibly intervals for Odd ratios
                If Main.Problem.Linear = False Then
                    ' On a first visit each slope's interval limits are emptied. The interval
                    ' array counts slopes only, hence index i - 1 for parameter i.
                    If Main.RevisitingProblem = False Then
                        For i = 1 To K - 1 'not the constant
                            Main.Problem.DesignPrior.LogisticBetaPriorInterval(i - 1).LowerLimit = String.Empty
                            Main.Problem.DesignPrior.LogisticBetaPriorInterval(i - 1).UpperLimit = String.Empty
                        Next i
                    Else
                        ' A revisited prior shows its intercept interval again.
                        p00.Text = Main.Problem.DesignPrior.LogisticBeta0PriorInterval.LowerLimit
                        p01.Text = Main.Problem.DesignPrior.LogisticBeta0PriorInterval.UpperLimit
                    End If

                    ' CurrentLogisticBetaPriorIntervalIndex is still -1 here, so this call fills
                    ' the list with one line per predictor. Selecting item 0 then loads that
                    ' predictor's limits into the text boxes.
                    UpdateOddsRatioSummary()
                    OddsRatioSummary.SelectedIndex = 0
                End If


                ' A revisited design prior reopens in the mode in which it was stored.
                If Main.RevisitingProblem Then
                    If Main.Problem.DesignPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance Then
                        EntryMode = Main.MType.SIGMA
                    Else
                        EntryMode = Main.MType.LAMBDA
                    End If
                Else
                    EntryMode = Main.MType.SIGMA
                End If
                lblCovariancePrecisionMatrix.Text = MatrixType(EntryMode) & " matrix"

                If Main.RevisitingProblem = True Then

                    ' Rows were created by PopulateDataGrids in parameter order, so row i receives
                    ' PriorMean(i).
                    For i = 0 To K - 1
                        dtMeans.Rows(i)(1) = Main.Problem.DesignPrior.PriorMean(i)
                    Next i

                    j = 0
                    ' Only the upper triangle of the stored matrix is read, and each value is
                    ' mirrored into the lower triangle, so the grid is symmetric. Example K = 2:
                    ' x(0, 1) goes to Rows(0)(2) and Rows(1)(1).
                    If Main.Problem.DesignPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance Then
                        For i = 0 To K - 1
                            For l = i To K - 1
                                dtPrec.Rows(i)(l + 1) = Main.Problem.DesignPrior.PriorCovarianceMatrix.x(i, l)
                                If l <> i Then
                                    dtPrec.Rows(l)(i + 1) = Main.Problem.DesignPrior.PriorCovarianceMatrix.x(i, l)
                                End If
                                j += 1
                            Next l
                        Next i
                        'lambda unitialised
                        ReDim Main.Problem.DesignPrior.PriorPrecisionMatrix.x(K - 1, K - 1)
                        ' The other matrix is reallocated empty. Compute_Click refills it with the
                        ' inverse of the entered matrix.
                        Main.Problem.DesignPrior.PriorPrecisionMatrix.dimension = K

                    Else

                        j = 0


                        For i = 0 To K - 1
                            For l = i To K - 1
                                dtPrec.Rows(i)(l + 1) = Main.Problem.DesignPrior.PriorPrecisionMatrix.x(i, l)
                                If i <> l Then
                                    dtPrec.Rows(l)(i + 1) = Main.Problem.DesignPrior.PriorPrecisionMatrix.x(i, l)
                                End If
                                j += 1
                            Next l
                        Next i
                        ' Here precision was the entered matrix, so the covariance array is
                        ' reallocated empty until Compute_Click stores its inverse.
                        ReDim Main.Problem.DesignPrior.PriorCovarianceMatrix.x(K - 1, K - 1)
                        Main.Problem.DesignPrior.PriorCovarianceMatrix.dimension = K

                    End If

                Else
                    ' For a fresh problem both arrays are allocated and the grid is left empty for
                    ' the user.
                    ReDim Main.Problem.DesignPrior.PriorCovarianceMatrix.x(K - 1, K - 1)
                    ReDim Main.Problem.DesignPrior.PriorPrecisionMatrix.x(K - 1, K - 1)
                End If

            ElseIf Topic = Main.PriorType.Analysis Then
                ' The analysis prior goes through the same steps as the design prior, but with its
                ' own library file, labels and defaults.
                K = Main.Problem.Parmname.Count
                lblMeans.Text = "Parameter Analysis Prior Mean"
                lblMeans.Size = New System.Drawing.Size(144, lblMeans.Height)

                ' Adds the plural "s" when there is more than one parameter.
                mnuMeans.Text = "Parameter Analysis PriorMean" & IIf(K > 1, "s", String.Empty)

                'title
                Main.AnalysisPriorDefined = True
                'read libfile

                Dim libfile As String = IIf(Main.Problem.Linear, Main.Previous.Analysis.linear, Main.Previous.Analysis.logistic)
                ' Linear and logistic analysis priors are read from different library files.
                ReadPreviousMomentsFile(libfile)

                'add Model intercept
                If ModelWithIntercept Then
                    j = 1
                    dimname.Add(Main.Problem.Parmname(0))
                Else
                    j = 0
                End If
                'add slopes
                For i = j To K - 1
                    dimname.Add("b(" & Main.Problem.Parmname(i) & ")")
                Next i

                'If analysis prior for logisic has been defined through 
                'prior credibly intervals for Odd ratios
                If Main.Problem.Linear = False Then
                    If Main.RevisitingProblem = False Then
                        For i = 1 To K - 1 'not the constant
                            Main.Problem.AnalysisPrior.LogisticBetaPriorInterval(i - 1).LowerLimit = String.Empty
                            Main.Problem.AnalysisPrior.LogisticBetaPriorInterval(i - 1).UpperLimit = String.Empty
                        Next i
                    Else
                        p00.Text = Main.Problem.AnalysisPrior.LogisticBeta0PriorInterval.LowerLimit
                        p01.Text = Main.Problem.AnalysisPrior.LogisticBeta0PriorInterval.UpperLimit
                    End If

                    UpdateOddsRatioSummary()
                    OddsRatioSummary.SelectedIndex = 0
                End If

                'D-Optimal PRIOR
                If Main.RevisitingProblem Then
                    ' A revisited problem whose analysis prior was never saved gets the defaults
                    ' from InitializeAnalysisPrior, which also sets the Sigma mode.
                    If Main.Problem.AnalysisPrior.Defined Then
                        If Main.Problem.AnalysisPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance Then
                            EntryMode = Main.MType.SIGMA
                        Else
                            EntryMode = Main.MType.LAMBDA
                        End If
                    Else
                        InitializeAnalysisPrior()
                    End If
                Else
                    EntryMode = Main.MType.SIGMA
                End If
                ' The caption follows the mode chosen just above.
                lblCovariancePrecisionMatrix.Text = MatrixType(EntryMode) & " matrix"

                If Main.RevisitingProblem = True Then

                    ' Unlike the design branch, all K*K stored entries are copied as they are,
                    ' without mirroring the upper triangle.
                    If Main.Problem.AnalysisPrior.Defined Then
                        For i = 0 To K - 1
                            dtMeans.Rows(i)(1) = Main.Problem.AnalysisPrior.PriorMean(i)
                        Next i

                        If Main.Problem.AnalysisPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance Then
                            For i = 0 To K - 1
                                For j = 0 To K - 1
                                    dtPrec.Rows(i)(j + 1) = Main.Problem.AnalysisPrior.PriorCovarianceMatrix.x(i, j)
                                Next j
                            Next i
                            'lambda unitialised
                            ReDim Main.Problem.AnalysisPrior.PriorPrecisionMatrix.x(K - 1, K - 1)
                            ' The precision array is emptied and sized to K, to be refilled from
                            ' the inverse on the next Compute.
                            Main.Problem.AnalysisPrior.PriorPrecisionMatrix.dimension = K

                        Else

                            For i = 0 To K - 1
                                For j = 0 To K - 1
                                    dtPrec.Rows(i)(j + 1) = Main.Problem.AnalysisPrior.PriorPrecisionMatrix.x(i, j)
                                Next j
                            Next i
                            ReDim Main.Problem.AnalysisPrior.PriorCovarianceMatrix.x(K - 1, K - 1)
                            Main.Problem.AnalysisPrior.PriorCovarianceMatrix.dimension = K
                        End If
                    End If

                Else
                    ' A first visit always starts from the default analysis prior.
                    InitializeAnalysisPrior()
                End If

            Else
                ' For Preposterior there is one row per predictor and no intercept, and earlier
                ' settings come from the XMoments file.
                K = Main.Problem.nXVars
                ReadPreviousXDistrnsFile(Main.Previous.XMoments)
                lblMeans.Text = "Variable Mean" & IIf(K > 1, "s", String.Empty)
                mnuMeans.Text = lblMeans.Text
                ' A revisited problem reopens in the mode its predictor matrix was stored in.
                If Main.RevisitingProblem = True Then
                    If Main.Problem.XCovMatrixDefinedThroughCovariance Then
                        EntryMode = Main.MType.SIGMA
                    Else
                        EntryMode = Main.MType.LAMBDA
                    End If
                Else
                    EntryMode = Main.MType.SIGMA
                End If
                lblCovariancePrecisionMatrix.Text = MatrixType(EntryMode) & " matrix"
                ' The menu captions name the matrix type currently shown.
                roMatrixEntries.Text = "Round-off " & MatrixType(EntryMode) & " Matrix entries"
                mnuIndependance.Text = "Set " & MatrixType(EntryMode) & " Off-Diagonal elements to 0"
                mnuClearEntries.Text = "Clear " & MatrixType(EntryMode) & " Matrix entries"
                For i = 0 To K - 1 : dimname.Add(Main.Problem.XVar(i).name) : Next i

                If Main.RevisitingProblem = True Then

                    For i = 0 To K - 1
                        dtMeans.Rows(i)(1) = Main.Problem.XMeans(i)
                    Next i

                    ' The stored upper triangle is mirrored into the grid as in the design branch,
                    ' and the other matrix is reallocated empty.
                    If Main.Problem.XCovMatrixDefinedThroughCovariance Then
                        j = 0
                        For i = 0 To K - 1
                            For l = i To K - 1
                                dtPrec.Rows(i)(l + 1) = Main.Problem.XCov.x(i, l)
                                If i <> l Then
                                    dtPrec.Rows(l)(i + 1) = Main.Problem.XCov.x(i, l)
                                End If
                                j += 1
                            Next l
                        Next i
                        'lambda unitialised
                        ReDim Main.Problem.XPrec.x(K - 1, K - 1)

                    Else

                        j = 0
                        For i = 0 To K - 1
                            For l = i To K - 1
                                dtPrec.Rows(i)(l + 1) = Main.Problem.XPrec.x(i, l)
                                If i <> l Then dtPrec.Rows(l)(i + 1) = Main.Problem.XPrec.x(i, l)
                                j += 1
                            Next l
                        Next i
                        'sigma unit.
                        ReDim Main.Problem.XCov.x(K - 1, K - 1)

                    End If

                Else
                    ' For a fresh problem the means and both matrices are allocated. A library
                    ' record whose label matches XVarnamesSelectedLabel is then picked for
                    ' preselection.
                    ReDim Main.Problem.XMeans(K - 1)
                    ReDim Main.Problem.XCov.x(K - 1, K - 1)
                    ReDim Main.Problem.XPrec.x(K - 1, K - 1)

                    If Main.XVarnamesSelectedLabel.Length > 0 Then
                        ' FindStringExact returns -1 when no item matches, and then nothing is
                        ' preselected at 429.
                        prevdistrnIndex = PreviousDistrns.FindStringExact(Main.XVarnamesSelectedLabel)
                    End If
                End If
            End If

            ' A is allocated only after the topic code, once K is final. It has to come before 429
            ' and 433, since both end in StoreEntries.
            For i = 0 To 1
                ReDim A(i).mat.x(K - 1, K - 1)
                A(i).mat.dimension = K
                A(i).Defined = False
            Next i

            ' Setting SelectedIndex runs PreviousDistrns_SelectedIndexChanged, which copies that
            ' library record into both grids and into A.
            If prevdistrnIndex > -1 Then PreviousDistrns.SelectedIndex = prevdistrnIndex

            'if analysis lambda is defined, then set A
            If Topic = Main.PriorType.Analysis And Not Main.Problem.AnalysisPrior.Defined Then
                ' An analysis prior not yet saved has the default grid stored into A. AnyChange
                ' then reports a difference only after the user edits a cell.
                StoreEntries()
            End If

            If Main.Problem.Linear = False Then
                ' Candidates are read from file only for the design prior. The list below shows
                ' whatever Main.nCandidatePriorThroughIntervals holds at this point.
                If Topic = Main.PriorType.Design Then ReadPreviousListLogit()

                If Main.nCandidatePriorThroughIntervals > 0 Then
                    For i = 0 To Main.nCandidatePriorThroughIntervals - 1
                        lbPreviousLogitIntervals.Items.Add(Main.CandidateLogitPrior(i).lbl)
                    Next i
                End If

                ' The list and its label are hidden when no candidate interval prior exists.
                lbPreviousLogitIntervals.Visible = (Main.nCandidatePriorThroughIntervals > 0)
                lblPreviousDistrnsUsedWithORCIs.Visible = (Main.nCandidatePriorThroughIntervals > 0)
            End If

            ' Later Load events skip this setup.
            FirstLoad = False

        ElseIf Main.ReviewingParms Then
            ' On later loads only this caption changes.
            Compute.Text = "Back to Problem Reviewal >>"
        End If

    End Sub
#End Region

    ''' <summary>
    ''' The checks run in order, and the first failure sets PriorDetails: means present, no empty
    ''' matrix cell, matrix positive definite. On success both the entered matrix and its inverse
    ''' are written into Main.Problem, and the dialog closes with OK.
    ''' </summary>
    Private Sub Compute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Compute.Click
        Dim ValidatePrior As Boolean = True
        Dim PriorDetails As String
        Dim i As Integer
        Dim j As Integer
        Dim nMatrixCells As Integer = K * (K + 1) / 2
        Dim prec, inverse As MatrixStructure
        Dim AnyCommaInNumericEntry As Boolean = False
        Dim AnyEmptyMatrixCell As Boolean = False

        ' Moving the current cell to (0, 0) makes CurrentCellChanged mirror the last edited cell
        ' across the diagonal before the checks read dtPrec.
        UnselectDGPrecCurrentCell()

        If ValidatePrior Then
            ' The first DBNull mean stops the scan.
            For i = 0 To K - 1
                If IsDBNull(dtMeans.Rows(i)(1)) Then ValidatePrior = False
                If Not ValidatePrior Then Exit For
            Next i
            If Not ValidatePrior Then PriorDetails = "Parameters Prior Means must be numeric"
        End If

        If ValidatePrior Then
            ' Scans every matrix cell, not only one triangle. The first empty cell ends both
            ' loops.
            For i = 0 To dtPrec.Rows.Count - 1
                For j = 1 To dtPrec.Columns.Count - 1
                    If IsDBNull(dtPrec.Rows(i)(j)) Then
                        AnyEmptyMatrixCell = True
                        Exit For
                    End If
                Next j
                If AnyEmptyMatrixCell Then Exit For
            Next i
        End If

        If AnyEmptyMatrixCell = True Then
            PriorDetails = "One or more cells of " & MatrixType(EntryMode) & " matrix was left empty."
            ValidatePrior = False
        End If

        If ValidatePrior Then
            'check all numeric
            For i = 0 To K - 1
                For j = 0 To K - 1
                    If IsDBNull(dtPrec.Rows(i)(j + 1)) Then
                        ValidatePrior = False
                        Exit For
                    End If
                Next j
                If Not ValidatePrior Then Exit For
            Next i

            If Not ValidatePrior Then
                PriorDetails = "All entries in " & MatrixType(EntryMode) & " matrix must be numeric."
            Else
                ' The shown matrix becomes the one saved as entered only when the grid differs
                ' from A(EntryMode). Example: after Sigma is inverted to display Lambda with no
                ' further edit, Sigma stays the saved source.
                If AnyChange() Then EntryModeWithLastChange = EntryMode
            End If
        End If

        If ValidatePrior Then
            ' StoreEntries copies the grid into A(EntryMode). That slot is tested for positive
            ' definiteness, where a non-positive leading minor rejects the prior.
            StoreEntries()
            'check positive definite if Symetric
            If Not IsPositiveDefinite(A(EntryMode).mat) Then
                PriorDetails = MatrixType(EntryMode) & " matrix is not positive definite."
                ValidatePrior = False
            End If
        End If

        If ValidatePrior Then
            If Topic = Main.PriorType.Design Then

                Main.Problem.DesignPrior.label = ParametersSetLabel.Text.Trim
                ' Records which of the two matrices was entered, so that a later load reopens in
                ' that mode.
                Main.Problem.DesignPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance = (EntryModeWithLastChange = Main.MType.SIGMA)
                For i = 0 To K - 1
                    Main.Problem.DesignPrior.PriorMean(i) = CDbl(dtMeans.Rows(i)(1))
                Next i

                ' The entered matrix is copied as it is into its own array.
                If EntryModeWithLastChange = Main.MType.LAMBDA Then 'lambda
                    For i = 0 To K - 1
                        For j = 0 To K - 1
                            Main.Problem.DesignPrior.PriorPrecisionMatrix.x(i, j) = A(Main.MType.LAMBDA).mat.x(i, j)
                        Next j
                    Next i
                    Main.Problem.DesignPrior.PriorPrecisionMatrix.dimension = K
                Else 'sigma
                    For i = 0 To K - 1
                        For j = 0 To K - 1
                            Main.Problem.DesignPrior.PriorCovarianceMatrix.x(i, j) = A(Main.MType.SIGMA).mat.x(i, j)
                        Next j
                    Next i
                    Main.Problem.DesignPrior.PriorCovarianceMatrix.dimension = K
                End If
                ' The inverse of the entered matrix fills the other array. When the grid was
                ' unchanged, A(EntryModeWithLastChange) holds what was stored at the last change
                ' or inversion.
                inverse = InverseMatrix(A(EntryModeWithLastChange).mat)
                If EntryModeWithLastChange = Main.MType.SIGMA Then
                    Main.Problem.DesignPrior.PriorPrecisionMatrix.dimension = K
                    For i = 0 To K - 1
                        For j = 0 To K - 1
                            Main.Problem.DesignPrior.PriorPrecisionMatrix.x(i, j) = inverse.x(i, j)
                        Next j
                    Next i
                Else
                    Main.Problem.DesignPrior.PriorCovarianceMatrix.dimension = K
                    For i = 0 To K - 1
                        For j = 0 To K - 1
                            Main.Problem.DesignPrior.PriorCovarianceMatrix.x(i, j) = inverse.x(i, j)
                        Next j
                    Next i
                End If

            ElseIf Topic = Main.PriorType.Analysis Then

                Main.Problem.AnalysisPrior.label = ParametersSetLabel.Text.Trim
                ' The analysis prior is saved the same way as the design prior, into its own
                ' fields.
                Main.Problem.AnalysisPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance = (EntryModeWithLastChange = Main.MType.SIGMA)
                For i = 0 To K - 1
                    Main.Problem.AnalysisPrior.PriorMean(i) = CDbl(dtMeans.Rows(i)(1))
                Next i

                If EntryModeWithLastChange = Main.MType.LAMBDA Then 'precision
                    For i = 0 To K - 1
                        For j = 0 To K - 1
                            Main.Problem.AnalysisPrior.PriorPrecisionMatrix.x(i, j) = A(Main.MType.LAMBDA).mat.x(i, j)
                        Next j
                    Next i
                    Main.Problem.AnalysisPrior.PriorPrecisionMatrix.dimension = K
                Else 'covariance
                    For i = 0 To K - 1
                        For j = 0 To K - 1
                            Main.Problem.AnalysisPrior.PriorCovarianceMatrix.x(i, j) = A(Main.MType.SIGMA).mat.x(i, j)
                        Next j
                    Next i
                    Main.Problem.AnalysisPrior.PriorCovarianceMatrix.dimension = K
                End If
                inverse = InverseMatrix(A(EntryModeWithLastChange).mat)
                If EntryModeWithLastChange = Main.MType.SIGMA Then
                    Main.Problem.AnalysisPrior.PriorPrecisionMatrix.dimension = K
                    For i = 0 To K - 1
                        For j = 0 To K - 1
                            Main.Problem.AnalysisPrior.PriorPrecisionMatrix.x(i, j) = inverse.x(i, j)
                        Next j
                    Next i
                Else
                    Main.Problem.AnalysisPrior.PriorCovarianceMatrix.dimension = K
                    For i = 0 To K - 1
                        For j = 0 To K - 1
                            Main.Problem.AnalysisPrior.PriorCovarianceMatrix.x(i, j) = inverse.x(i, j)
                        Next j
                    Next i
                End If

            Else
                ' For Preposterior the means, XCov and XPrec are written. Both matrix dimensions
                ' are set to K before the copies.
                Main.Problem.XMomentsLabel = ParametersSetLabel.Text.Trim
                For i = 0 To K - 1 : Main.Problem.XMeans(i) = CDbl(dtMeans.Rows(i)(1)) : Next i
                Main.Problem.XCovMatrixDefinedThroughCovariance = (EntryModeWithLastChange = Main.MType.SIGMA)
                Main.Problem.XCov.dimension = K
                Main.Problem.XPrec.dimension = K
                If EntryModeWithLastChange = Main.MType.LAMBDA Then
                    For i = 0 To K - 1
                        For j = 0 To K - 1 : Main.Problem.XPrec.x(i, j) = A(Main.MType.LAMBDA).mat.x(i, j) : Next j
                    Next i
                    inverse = InverseMatrix(A(EntryModeWithLastChange).mat)
                    For i = 0 To K - 1
                        For j = 0 To K - 1 : Main.Problem.XCov.x(i, j) = inverse.x(i, j) : Next j
                    Next i
                Else
                    For i = 0 To K - 1
                        For j = 0 To K - 1 : Main.Problem.XCov.x(i, j) = A(Main.MType.SIGMA).mat.x(i, j) : Next j
                    Next i
                    inverse = InverseMatrix(A(EntryModeWithLastChange).mat)
                    For i = 0 To K - 1
                        For j = 0 To K - 1 : Main.Problem.XPrec.x(i, j) = inverse.x(i, j) : Next j
                    Next i
                End If
            End If

            ' A matrix prior was just saved, so the analysis prior is marked defined and the
            ' interval flag of the matching prior is cleared.
            If Topic = Main.PriorType.Analysis Then Main.Problem.AnalysisPrior.Defined = True
            If Topic = Main.PriorType.Analysis Then
                Main.Problem.AnalysisPrior.LogisticBetaPriorDefinedThroughInterval = False
            ElseIf Topic = Main.PriorType.Design Then
                Main.Problem.DesignPrior.LogisticBetaPriorDefinedThroughInterval = False
            End If

            ' Setting DialogResult on a modal form closes it and returns OK to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' On failure the form stays open, and PriorDetails holds the message from the first
            ' check that failed.
            PopUpErrorMsg(AnyCommaInNumericEntry, _
                    PriorDetails, "Invalid entry", False)
        End If
    End Sub

    ''' <summary>
    ''' Shows which parameters the current dgPrec cell relates. The grid column is shifted by one
    ''' against the matrix column because column 0 holds the labels.
    ''' </summary>
    Private Sub TellMePrecisionBetweenWhichParms(ByVal row As Integer, ByVal col As Integer)
        Dim s As String = MatrixType(EntryMode)
        ' Example: row 1, column 2 is matrix entry (1, 1), a diagonal element, so only one name is
        ' shown.
        Dim IsDiagonalElement As Boolean = row = col - 1
        lblAnd.Visible = Not IsDiagonalElement
        lblXVar2.Visible = Not IsDiagonalElement
        If IsDiagonalElement Then
            If EntryMode = Main.MType.SIGMA Then
                lblPrecisionXVars.Text = "Variance of"
            Else
                lblPrecisionXVars.Text = "Precision of"
            End If
            lblXVar1.Text = dtPrec.Rows(row).Item(0)
            lblXVar2.Text = String.Empty
        Else
            lblPrecisionXVars.Text = s & " between"
            ' The lower-index name is always shown first. Example: row 2, column 1 is entry (2,
            ' 0), which shows the names of rows 0 and 2.
            If row < col - 1 Then
                lblXVar1.Text = dtPrec.Rows(row).Item(0)
                lblXVar2.Text = dtPrec.Rows(col - 1).Item(0)
            Else
                lblXVar1.Text = dtPrec.Rows(col - 1).Item(0)
                lblXVar2.Text = dtPrec.Rows(row).Item(0)
            End If
        End If
        XVars12Panel.Visible = True
    End Sub

    ''' <summary>
    ''' The parameter caption is hidden once focus leaves the matrix grid.
    ''' </summary>
    Private Sub dgPrec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgPrec.Leave
        XVars12Panel.Visible = False
    End Sub

    ''' <summary>
    ''' Checks only the lower triangle and the diagonal, which is K(K+1)/2 cells. Example: K = 3
    ''' checks 6 cells.
    ''' </summary>
    Private Function AllComponentsDefinedInPrecMatrix() As Boolean
        Dim i, j As Integer
        For i = 0 To K - 1
            For j = 0 To i
                If IsDBNull(dtPrec.Rows(i)(j + 1)) Then
                    Return False
                End If
            Next j
        Next i
        Return True
    End Function


    ''' <summary>
    ''' Copies A(EntryMode) back into the grid. When that slot is not Defined, the grid keeps
    ''' whatever it shows.
    ''' </summary>
    Private Sub DisplayEntries()

        Dim i, j As Integer

        If A(EntryMode).Defined Then

            For i = 0 To K - 1
                dtPrec.Rows(i)(i + 1) = A(EntryMode).mat.x(i, i)

                For j = 0 To K - 1
                    dtPrec.Rows(i)(j + 1) = A(EntryMode).mat.x(i, j)
                Next j
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Copies every grid cell of dtPrec into A(EntryMode) and marks it Defined. Compute_Click calls
    ''' it only after checking that no cell is DBNull.
    ''' </summary>
    Private Sub StoreEntries()
        Dim i, j As Integer
        For i = 0 To K - 1
            For j = 0 To K - 1
                A(EntryMode).mat.x(i, j) = dtPrec.Rows(i)(j + 1)
            Next j
        Next i
        A(EntryMode).Defined = True
    End Sub


    ''' <summary>
    ''' Uses the leading principal minors: each top-left block of size 1 to dimension must have a
    ''' positive determinant. Example: [[4, 2], [2, 3]] gives 4 and then 12 - 4 = 8, so it passes.
    ''' [[1, 2], [2, 1]] gives 1 - 4 = -3 at size 2, so it fails.
    ''' </summary>
    Public Function IsPositiveDefinite(ByVal m As MatrixStructure) As Boolean
        'Purpose: check if the input matrix is symetric and positive definite
        'Method: by examining  Det of all upper left submatrix of dim 1 to n

        Dim positivedef As Boolean = True

        Dim upperleftsubmatrix As MatrixStructure
        upperleftsubmatrix.dimension = 1
        ' The array is allocated at full size once. Only the dimension field grows, by one per
        ' pass, and Det reads just that block.
        ReDim upperleftsubmatrix.x(m.dimension - 1, m.dimension - 1)
        upperleftsubmatrix.x(0, 0) = m.x(0, 0)
        If m.x(0, 0) <= 0 Then positivedef = False

        ' The loop stops at the first non-positive minor.
        Do While upperleftsubmatrix.dimension < m.dimension And positivedef
            For j As Integer = 0 To upperleftsubmatrix.dimension - 1
                ' Each pass adds the next row and column of m to the block.
                upperleftsubmatrix.x(upperleftsubmatrix.dimension, j) = m.x(upperleftsubmatrix.dimension, j)
                upperleftsubmatrix.x(j, upperleftsubmatrix.dimension) = m.x(j, upperleftsubmatrix.dimension)
            Next
            upperleftsubmatrix.x(upperleftsubmatrix.dimension, upperleftsubmatrix.dimension) = m.x(upperleftsubmatrix.dimension, upperleftsubmatrix.dimension)
            upperleftsubmatrix.dimension += 1
            If Det(upperleftsubmatrix) <= 0 Then positivedef = False
        Loop
        Return positivedef

    End Function

    ''' <summary>
    ''' Computes the determinant recursively. Sizes 1 and 2 are handled directly, and larger sizes
    ''' expand along row 0, so the work grows very quickly as the dimension rises.
    ''' </summary>
    Public Function Det(ByVal m As MatrixStructure) As Double
        'computation of Det by expansion along the first row of the matrix

        Dim signvar As Integer = 1
        ' Starts at 0, so a dimension below 1 returns 0.
        Det = 0

        'dim1
        If m.dimension = 1 Then Det = m.x(0, 0)
        'dim 2
        If m.dimension = 2 Then Det = m.x(0, 0) * m.x(1, 1) - m.x(1, 0) * m.x(0, 1)

        'dim >2

        If m.dimension > 2 Then
            ' Cofactor expansion with alternating signs + - + .... Each term multiplies x(0, j) by
            ' the determinant of the minor that SubMatrix builds without row 0 and column j.
            For j As Integer = 0 To m.dimension - 1
                Det += signvar * m.x(0, j) * Det(SubMatrix(m, j))
                signvar *= -1
            Next
        End If
    End Function

    ''' <summary>
    ''' Builds a matrix one size smaller, without row 0 and column idrop. Example: a 3x3 matrix with
    ''' idrop = 1 keeps rows 1 and 2 and columns 0 and 2.
    ''' </summary>
    Function SubMatrix(ByVal m As MatrixStructure, ByVal idrop As Integer) As MatrixStructure
        'produces a new matrix, equal to m, where line 0 and column idrop were dropped.

        SubMatrix.dimension = m.dimension - 1
        ' jcindex packs the kept columns to the left, so the result has no gap where idrop was.
        ReDim SubMatrix.x(SubMatrix.dimension - 1, SubMatrix.dimension - 1)

        Dim ic, jc, jcindex As Integer
        For ic = 1 To m.dimension - 1
            jcindex = -1
            For jc = 0 To m.dimension - 1
                If jc <> idrop Then
                    jcindex += 1
                    SubMatrix.x(ic - 1, jcindex) = m.x(ic, jc)
                End If
            Next jc
        Next ic

    End Function

    ''' <summary>
    ''' Gauss-Jordan inversion without row exchanges. A zero pivot met during forward elimination
    ''' gives a result with dimension -1. Example: [[2, 1], [1, 2]] gives [[2/3, -1/3], [-1/3,
    ''' 2/3]].
    ''' </summary>
    Private Function InverseMatrix(ByVal m As MatrixStructure) As MatrixStructure
        'investigated 2001/dec
        'Purpose: Input matrix, returns inverse
        Dim OriginalMatrix As MatrixStructure
        Dim numVars As Integer = m.dimension
        Dim invertMatrix As Boolean = True
        Dim i, j, rowIndex, counter As Integer

        Dim ratio As Double


        InverseMatrix.dimension = m.dimension
        OriginalMatrix.dimension = m.dimension
        ReDim InverseMatrix.x(m.dimension - 1, m.dimension - 1)
        ReDim OriginalMatrix.x(m.dimension - 1, m.dimension - 1)

        'initialize Arrays
        For i = 0 To InverseMatrix.dimension - 1
            For j = 0 To InverseMatrix.dimension - 1
                ' The result starts as the identity and receives every row operation done on m.
                ' OriginalMatrix keeps m's entry values for the restore at the end.
                InverseMatrix.x(i, j) = IIf(i = j, 1, 0)
                OriginalMatrix.x(i, j) = m.x(i, j)
            Next
        Next
        ' Invert the input matrix.  Use the upper triangle the
        'input matrix to zero out the lower triangle of the input
        'matrix.  Duplicate all row operations on the inverse matrix.

        rowIndex = 0
        ' Forward elimination, pivot by pivot, down to the next-to-last row.
        Do While invertMatrix = True And rowIndex <= m.dimension - 2

            If (m.x(rowIndex, rowIndex) = 0.0#) Then
                invertMatrix = False
            Else
                i = rowIndex + 1
                Do While i <= (m.dimension - 1)
                    If m.x(i, rowIndex) <> 0.0# Then
                        ' The ratio that removes entry (i, rowIndex). Example: for [[2, 1], [1,
                        ' 2]] the ratio is 0.5, row 1 becomes [0, 1.5] and the inverse row 1
                        ' becomes [-0.5, 1].
                        ratio = (m.x(i, rowIndex) / m.x(rowIndex, rowIndex))

                        m.x(i, rowIndex) = 0.0#
                        For j = (rowIndex + 1) To (m.dimension - 1)
                            m.x(i, j) -= ratio * m.x(rowIndex, j)
                        Next
                        For j = 0 To (m.dimension - 1)
                            InverseMatrix.x(i, j) -= ratio * InverseMatrix.x(rowIndex, j)
                        Next
                    End If
                    i += 1
                Loop
            End If
            rowIndex += 1
        Loop

        'Invert the upper triangle of the matrix.

        If invertMatrix = False Then
            ' A dimension of -1 is the failure signal that mnuInvertMatrix_Click checks.
            InverseMatrix.dimension = -1
        Else
            'normalize diagonal components to one

            For i = 0 To (m.dimension - 1)
                ' Divides each row by its diagonal so the reduced matrix gets a unit diagonal. The
                ' same division is applied to the inverse row.
                ratio = m.x(i, i)
                For j = 0 To (m.dimension - 1)
                    InverseMatrix.x(i, j) /= ratio
                Next
                m.x(i, i) = 1.0#
                For j = (i + 1) To (m.dimension - 1)
                    m.x(i, j) /= ratio
                Next j
            Next

            ' Perform row operations to zero out the upper
            ' triangle of input item.  Duplicate all row
            ' operations on the inverse matrix.

            For i = 0 To (m.dimension - 2)
                ' Back substitution clears the upper triangle, with the same row operations
                ' mirrored on the inverse.
                For j = (i + 1) To (m.dimension - 1)
                    ratio = m.x(i, j)
                    For counter = (j + 1) To (m.dimension - 1)
                        m.x(i, counter) -= ratio * m.x(j, counter)
                    Next
                    m.x(i, j) = 0.0#
                    For counter = 0 To (m.dimension - 1)
                        InverseMatrix.x(i, counter) -= ratio * InverseMatrix.x(j, counter)
                    Next
                Next j
            Next

            'That's all folks
            'Restores input matrix to original values.

            For i = 0 To (m.dimension - 1) 'construction 2002 03 03
                For j = 0 To (m.dimension - 1)
                    m.x(i, j) = OriginalMatrix.x(i, j)
                Next
            Next

        End If
    End Function

    ''' <summary>
    ''' Rounds every non-empty cell in place to NDigits decimals. Only the grid changes, and A
    ''' follows at the next StoreEntries.
    ''' </summary>
    Private Sub RoundOffMatrixEntries()
        Dim i, j As Integer
        For j = 0 To K - 1
            For i = 0 To K - 1
                ' Math.Round rounds midpoints to even by default. Example: 0.125 with NDigits = 2
                ' becomes 0.12.
                If Not IsDBNull(dtPrec.Rows(i)(j + 1)) Then dtPrec.Rows(i)(j + 1) = Math.Round(dtPrec.Rows(i)(j + 1), NDigits)
            Next i

        Next j

    End Sub

    ''' <summary>
    ''' Each of the six round-off items sets its digit count (1 to 6) and then rounds the grid.
    ''' </summary>
    Private Sub roPrecision1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roMatrixEntries1.Click
        NDigits = 1
        RoundOffMatrixEntries()
    End Sub

    Private Sub roPrecision2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roMatrixEntries2.Click
        NDigits = 2
        RoundOffMatrixEntries()
    End Sub

    Private Sub roPrecision3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roMatrixEntries3.Click
        NDigits = 3
        RoundOffMatrixEntries()
    End Sub

    Private Sub roPrecision4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roMatrixEntries4.Click
        NDigits = 4
        RoundOffMatrixEntries()
    End Sub

    Private Sub roPrecision5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roMatrixEntries5.Click
        NDigits = 5
        RoundOffMatrixEntries()
    End Sub

    Private Sub roPrecision6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roMatrixEntries6.Click
        NDigits = 6
        RoundOffMatrixEntries()
    End Sub


    ''' <summary>
    ''' Sets every off-diagonal cell to 0, including empty ones, and leaves the diagonal as it is.
    ''' </summary>
    Private Sub mnuIndependance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIndependance.Click
        Dim i, j As Integer
        For j = 0 To K - 1
            For i = 0 To K - 1
                If i <> j Then dtPrec.Rows(i)(j + 1) = 0
            Next i
        Next j

    End Sub

    ''' <summary>
    ''' Empties the whole grid and marks the current slot of A undefined. AnyChange then reports a
    ''' change, and inversion recomputes instead of showing old values.
    ''' </summary>
    Private Sub mnuClearEntries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClearEntries.Click
        Dim i, j As Integer

        For j = 0 To K - 1 'row from the left
            For i = 0 To K - 1 'row from above
                dtPrec.Rows(i)(j + 1) = DBNull.Value
            Next i
        Next j
        A(EntryMode).Defined = False
    End Sub

    ''' <summary>
    ''' Default analysis prior: all means 0, a diagonal covariance with variance 1,000,000 (standard
    ''' deviation 1000), and zero covariances. It is entered in Sigma mode.
    ''' </summary>
    Private Sub InitializeAnalysisPrior()
        Dim i, j As Integer

        ReDim Main.Problem.AnalysisPrior.PriorMean(K - 1)
        ReDim Main.Problem.AnalysisPrior.PriorCovarianceMatrix.x(K - 1, K - 1)
        ReDim Main.Problem.AnalysisPrior.PriorPrecisionMatrix.x(K - 1, K - 1)

        For i = 0 To K - 1
            dtMeans.Rows(i)(1) = 0
            dtPrec.Rows(i)(i + 1) = 1000000
            For j = 0 To K - 1
                If j <> i Then dtPrec.Rows(i)(j + 1) = 0
            Next j
        Next i

        EntryMode = Main.MType.SIGMA
        EntryModeWithLastChange = Main.MType.SIGMA
    End Sub

    ''' <summary>
    ''' Opens the instructions manual document.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        OpenDocument(Main.InstructionsManual)
    End Sub


    ''' <summary>
    ''' Record layout: one header line, then for each record a label, a count n, a line of means, an
    ''' IsCov flag, a line with the upper triangle of the matrix, and n variable names. Only records
    ''' matching the current predictors are kept, up to max.nprevious of them.
    ''' </summary>
    Private Sub ReadPreviousMomentsFile(ByVal libfile As String)

        Dim Distrnlabel As String = String.Empty
        Dim MeansInCharString As String
        Dim n, j, numCommaInt As Integer
        Dim IsCov As Boolean
        Dim Scale As String
        Dim countPrevious As Integer = 0

        ' One slot per current predictor, reused for every record.
        Dim xnames(Main.Problem.nXVars - 1) As String
        Dim xnameIndex(Main.Problem.nXVars - 1) As Integer


        ' The Preposterior topic never has an intercept, so its means line has no extra leading
        ' value.
        Dim InterceptIncludedInModel As Boolean = IIf(Topic = Main.PriorType.Preposterior, False, ModelWithIntercept)

        Dim componentCheck As Boolean
        If System.IO.File.Exists(libfile) Then
            ' Uses file number 1. The reader and FileClose below must stay paired so that the
            ' number is free for the other readers.
            FileOpen(1, libfile, OpenMode.Input)
            'read String input

            'read header label
            Dim header As String = LineInput(1)
            ' Reads one record per pass until the end of the file.
            Do

                Distrnlabel = LineInput(1).Trim
                n = CInt(LineInput(1))
                MeansInCharString = CleanString(LineInput(1))
                IsCov = CBool(LineInput(1))
                Scale = CleanString(LineInput(1))
                numCommaInt = nTokens(MeansInCharString)

                ' With an intercept, the means line must have nXVars + 1 tokens. Without one, the
                ' Xor inverts the test. Example: nXVars = 2 with an intercept needs 3 tokens,
                ' while without an intercept any count except 3 passes.
                componentCheck = (numCommaInt = Main.Problem.nXVars + 1) Xor Not InterceptIncludedInModel

                ' A record is kept only if its shape matches and there is still room in
                ' PreviousMoments.
                If componentCheck And (n = Main.Problem.nXVars) And countPrevious < Main.max.nprevious Then

                    ' The names are read here so that the next pass starts on a label line,
                    ' whether or not the record is kept.
                    For j = 1 To Main.Problem.nXVars
                        xnames(j - 1) = CleanString(LineInput(1))
                    Next j

                    'check 1: that the distributions on X is has as many variables as current problem

                    If Main.MatchingVariableNames(xnames) Then

                        'read ok:
                        'assign values
                        PreviousMoments(countPrevious).label = Distrnlabel
                        ' The means and matrix are stored as text and are split only when the user
                        ' picks the record.
                        PreviousMoments(countPrevious).means = MeansInCharString
                        PreviousMoments(countPrevious).IsCov = IsCov
                        PreviousMoments(countPrevious).scale = Scale


                        ' For each current predictor, the index records where that variable sits
                        ' in the stored record. PreviousDistrns_SelectedIndexChanged uses it to
                        ' reorder values.
                        xnameIndex = VarnamesIndices(xnames)
                        'assign index correspondance 
                        'between PreviousDistmr index and Main.Problem.varname
                        For j = 0 To Main.Problem.nXVars - 1
                            PreviousMatchingVarnameIndex(countPrevious, j) = xnameIndex(j)
                        Next j
                        ' List item k and PreviousMoments slot k are added together, so
                        ' SelectedIndex can be used directly as the slot index.
                        PreviousDistrns.Items.Add(Distrnlabel)
                        countPrevious += 1
                    End If
                Else
                    ' Rejected records have their n name lines skipped, which keeps the reader
                    ' aligned.
                    For j = 1 To n
                        LineInput(1)
                    Next j
                End If

            Loop Until EOF(1)

            FileClose(1)

            ' The list and its label are shown only when at least one record was kept.
            If countPrevious > 0 Then
                lblPreviousDistrns.Visible = True
                PreviousDistrns.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected library record into both grids and into A. Stored values are reordered
    ''' through PreviousMatchingVarnameIndex, so each current predictor gets its own values even
    ''' when the record lists the variables in another order.
    ''' </summary>
    Private Sub PreviousDistrns_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousDistrns.SelectedIndexChanged
        Dim previousDistrnsRowIndex As Integer = PreviousDistrns.SelectedIndex
        Dim InterceptIncludedInModel As Boolean = IIf(Topic = Main.PriorType.Preposterior, False, ModelWithIntercept)
        Dim n As Integer = IIf(InterceptIncludedInModel, 1, 0) + Main.Problem.nXVars
        ' n counts the intercept when there is one. Example: two predictors with an intercept give
        ' n = 3 and 6 upper-triangle cells.
        Dim nMatrixCells As Integer = n * (n + 1) / 2
        Dim i, j As Integer
        Dim kIndex, ck As Integer
        Dim offset, varindexI, varindexJ As Integer
        Dim scaleIndex As Integer
        Dim lamcomponentsAr(nMatrixCells - 1) As String
        Dim means(n - 1) As String
        Dim CurrentLambdaEntryMode As Integer = EntryMode
        Dim priorEntries(n - 1, n - 1) As String
        'purpose: get the scale prior (+ the label)

        ParametersSetLabel.Text = PreviousMoments(previousDistrnsRowIndex).label

        'means

        'Split certain string a,b,c etc, into substrings
        means = MySplit(PreviousMoments(previousDistrnsRowIndex).means)
        ' offset shifts slope rows down by one when the Intercept row comes first.
        offset = IIf(InterceptIncludedInModel, 1, 0)
        ' The intercept mean is always first, both in the record and in the grid.
        If InterceptIncludedInModel Then dtMeans.Rows(0)(1) = means(0)
        ' Example: if current predictor 1 is stored second in the record, its index is 1, so its
        ' row receives means(offset + 1).
        For kIndex = 1 To Main.Problem.nXVars
            'which one of the columns is currently composant k?
            dtMeans.Rows(offset + kIndex - 1)(1) = means(offset + PreviousMatchingVarnameIndex(previousDistrnsRowIndex, kIndex - 1))
        Next kIndex


        'lambda
        scaleIndex = -1
        ' The matrix line holds the upper triangle row by row. Example K = 3: the tokens fill
        ' (0,0), (0,1), (0,2), (1,1), (1,2), (2,2), each also mirrored into the lower triangle.
        lamcomponentsAr = MySplit(PreviousMoments(previousDistrnsRowIndex).scale)
        For i = 0 To K - 1
            For j = i To K - 1
                scaleIndex += 1
                priorEntries(i, j) = lamcomponentsAr(scaleIndex)
                priorEntries(j, i) = lamcomponentsAr(scaleIndex)
            Next j
        Next i
        'diagonal
        If InterceptIncludedInModel Then
            ' The intercept row and column are filled first, with each slope's value taken from
            ' the stored column ck + 1.
            dtPrec.Rows(0)(1) = priorEntries(0, 0)
            For kIndex = 1 To Main.Problem.nXVars
                ck = PreviousMatchingVarnameIndex(previousDistrnsRowIndex, kIndex - 1)
                dtPrec.Rows(0)(kIndex + 1) = priorEntries(0, ck + 1)
                dtPrec.Rows(kIndex)(1) = priorEntries(0, ck + 1)
            Next
        End If
        ' Each slope's diagonal comes from its own diagonal in the record.
        For kIndex = 1 To Main.Problem.nXVars
            'which one of the columns is currently composant k?
            i = offset + kIndex - 1
            ck = PreviousMatchingVarnameIndex(previousDistrnsRowIndex, kIndex - 1)
            dtPrec.Rows(i)(i + 1) = priorEntries(offset + ck, offset + ck)
        Next kIndex

        'off diagonal elements
        For varindexI = 1 To Main.Problem.nXVars - 1
            ' Each off-diagonal pair takes the stored entry for the two matched record positions,
            ' and is written on both sides of the diagonal.
            i = offset + varindexI - 1
            For varindexJ = varindexI + 1 To Main.Problem.nXVars
                j = offset + varindexJ - 1
                'which one of the columns is currently composant k?
                kIndex = PreviousMatchingVarnameIndex(previousDistrnsRowIndex, varindexI - 1)
                ck = PreviousMatchingVarnameIndex(previousDistrnsRowIndex, varindexJ - 1)

                dtPrec.Rows(i)(j + 1) = priorEntries(offset + kIndex, offset + ck)
                dtPrec.Rows(j)(i + 1) = priorEntries(offset + kIndex, offset + ck)
            Next varindexJ
        Next varindexI

        ' The record says whether its matrix is a covariance or a precision, and the grid switches
        ' to that mode.
        EntryMode = IIf(PreviousMoments(previousDistrnsRowIndex).IsCov, _
            MType.SIGMA, MType.LAMBDA)   'Previous / assign

        ' Menu captions are relabelled only when the mode actually changed.
        If EntryMode <> CurrentLambdaEntryMode Then AdaptMenuItems()

        ' Storing the grid makes A match what is shown. Marking this mode as last changed makes
        ' Compute_Click save the imported matrix as entered.
        StoreEntries()
        EntryModeWithLastChange = EntryMode

    End Sub

    ''' <summary>
    ''' Both menu items go through PreviousLabelsAction, which keeps their check marks exclusive.
    ''' </summary>
    Private Sub mnuPreviousLabelsShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreviousLabelsShow.Click
        PreviousLabelsAction(MyView.Show)
    End Sub

    Private Sub mnuPreviousLabelsHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreviousLabelsHide.Click
        PreviousLabelsAction(MyView.Hide)
    End Sub

    ''' <summary>
    ''' 1 - action picks the other menu entry, which relies on the two view values being the indices
    ''' 0 and 1. Both the list and its label follow the new state.
    ''' </summary>
    Private Sub PreviousLabelsAction(ByVal action As Object)
        Dim newState As Boolean = (action = MyView.Show)
        menuPreviousLabels(action).Checked = True
        menuPreviousLabels(1 - action).Checked = False
        lblPreviousDistrns.Visible = newState
        PreviousDistrns.Visible = newState
    End Sub
    ''' <summary>
    ''' Column 0 holds read-only labels, so the current cell is moved to the value column of the
    ''' same row.
    ''' </summary>
    Private Sub dgMeans_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgMeans.CurrentCellChanged
        If dgMeans.CurrentCell.ColumnNumber = 0 Then
            dgMeans.CurrentCell = New DataGridCell(dgMeans.CurrentCell.RowNumber, 1)
        End If
    End Sub

    ''' <summary>
    ''' Creates one row per parameter in both tables, with the Intercept row first when present,
    ''' then one row per predictor. The same order in both tables keeps row i of the means aligned
    ''' with row i of the matrix.
    ''' </summary>
    Private Sub PopulateDataGrids()
        Dim row As DataRow
        If Topic <> PriorType.Preposterior And ModelWithIntercept Then
            row = dtMeans.NewRow()
            row(0) = "Intercept"
            dtMeans.Rows.Add(row)
        End If
        Dim i As Integer
        For i = 1 To Main.Problem.nXVars
            row = dtMeans.NewRow()
            If Topic = PriorType.Preposterior Then
                row(0) = Main.Problem.XVar(i - 1).name
            ElseIf Topic = PriorType.Design Then
                row(0) = Main.MyColumnType(0, 1, 1, i).name
            ElseIf Topic = PriorType.Analysis Then
                row(0) = Main.MyColumnType(0, 2, 1, i).name
            End If
            dtMeans.Rows.Add(row)
        Next i
        dtMeans.Columns(0).ReadOnly = True
        dtMeans.DefaultView.AllowNew = False

        If Topic <> PriorType.Preposterior And ModelWithIntercept Then
            row = dtPrec.NewRow()
            row(0) = "Intercept"
            dtPrec.Rows.Add(row)
        End If

        For i = 1 To Main.Problem.nXVars
            row = dtPrec.NewRow()
            If Topic = PriorType.Preposterior Then
                row(0) = Main.Problem.XVar(i - 1).name
            ElseIf Topic = PriorType.Design Then
                row(0) = Main.MyColumnType(0, 1, 1, i).name
            ElseIf Topic = PriorType.Analysis Then
                row(0) = Main.MyColumnType(0, 2, 1, i).name
            End If
            dtPrec.Rows.Add(row)
        Next i
        dtPrec.Columns(0).ReadOnly = True
        dtPrec.DefaultView.AllowNew = False
    End Sub

    ''' <summary>
    ''' Copies the value of the cell just left into its mirror across the diagonal. Example: grid
    ''' cell (row 2, column 1), matrix entry (2, 0), is copied to (row 0, column 3). Diagonal cells,
    ''' the label column and empty cells are left alone.
    ''' </summary>
    Private Sub EnsureCovPrecSymetry(ByVal row As Integer, ByVal col As Integer)
        Dim i As Integer = row
        Dim j As Integer = col - 1
        If i >= 0 And j >= 0 And i <> j Then
            If Not IsDBNull(dtPrec.DefaultView.Item(row)(col)) Then
                Dim x As Double = dtPrec.Rows(row)(col)
                Dim temp As Integer = j
                j = i
                i = temp
                row = i
                col = j + 1
                dtPrec.Rows(row)(col) = x
                LastVisited.dgPrec.row = row
                LastVisited.dgPrec.col = col
            End If
        End If
    End Sub

    ''' <summary>
    ''' These two items switch whether the upper triangle may be edited, and keep their check marks
    ''' exclusive.
    ''' </summary>
    Private Sub mnuUpperTriangularEditable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpperTriangularEditable.Click
        UpperTriangularEditable = True
        mnuUpperTriangularEditable.Checked = True
        mnuUpperTriangularNonEditable.Checked = False
    End Sub

    Private Sub mnuUpperTriangularNonEditable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpperTriangularNonEditable.Click
        UpperTriangularEditable = False
        mnuUpperTriangularEditable.Checked = False
        mnuUpperTriangularNonEditable.Checked = True
    End Sub

    ''' <summary>
    ''' Opening this menu moves the current cell away first, so any pending cell gets mirrored.
    ''' </summary>
    Private Sub MenuItem2_Select(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Select
        UnselectDGPrecCurrentCell()
    End Sub

    ''' <summary>
    ''' Moves the current cell to (0, 0) with SpecialPermission raised, so CurrentCellChanged only
    ''' mirrors the previous cell and does not redirect this move.
    ''' </summary>
    Private Sub UnselectDGPrecCurrentCell()
        SpecialPermission = True
        dgPrec.CurrentCell = New DataGridCell(0, 0)
        SpecialPermission = False

    End Sub

    ''' <summary>
    ''' Before the Edit menu opens, the captions are refreshed and the empty and filled cells are
    ''' counted. Inversion needs a full grid, and switching needs an empty one. The count stops at
    ''' the end of the first row where both kinds have been seen.
    ''' </summary>
    Private Sub mnuEditMatrix_Select(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditMatrix.Select
        Dim PrecisionCov As String = IIf(EntryMode = MType.SIGMA, "Precision", "Covariance")
        UnselectDGPrecCurrentCell()
        AdaptMenuItems()
        Dim RowsInteger As Integer
        Dim FilledCells As Integer
        Dim EmptyCells As Integer
        Dim i, j As Integer
        For i = 0 To dtPrec.Rows.Count - 1
            For j = 1 To dtPrec.Columns.Count - 1
                If IsDBNull(dtPrec.Rows(i)(j)) Then
                    EmptyCells += 1
                Else
                    FilledCells += 1
                End If
            Next
            If EmptyCells > 0 And FilledCells > 0 Then Exit For
        Next
        ' Example: a grid with one blank cell disables both items, because inversion needs every
        ' cell and switching needs none.
        mnuInvertMatrix.Enabled = EmptyCells = 0
        mnuSwitchMatrix.Enabled = FilledCells = 0
    End Sub

    ''' <summary>
    ''' Rewrites the captions from the current EntryMode, using the name MatrixType gives for each
    ''' mode. The invert and switch items name the other mode.
    ''' </summary>
    Private Sub AdaptMenuItems()
        'if the matrix is empty or only partially defined, then no way to invert
        'To invert ther precision matrix, must click on widgets
        Dim OtherType As String = MatrixType(AlternativeEntryMode)

        'Display mode
        lblCovariancePrecisionMatrix.Text = MatrixType(EntryMode) & " matrix"

        'Menus
        mnuClearEntries.Text = "Clear " & MatrixType(EntryMode) & " Matrix entries"
        mnuIndependance.Text = "Set " & MatrixType(EntryMode) & " matrix Off-Diagonal elements to 0"
        roMatrixEntries.Text = "Round-off " & MatrixType(EntryMode) & " Matrix entries"
        mnuInvertMatrix.Text = "Invert matrix and display " & OtherType & " matrix"
        mnuSwitchMatrix.Text = "Switch to " & OtherType & " matrix entry"

    End Sub

    ''' <summary>
    ''' Flips the shown matrix. If that mode was already filled by an inversion or earlier entry, it
    ''' is displayed; otherwise the grid is emptied for fresh entry.
    ''' </summary>
    Private Sub mnuSwitchMatrix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSwitchMatrix.Click
        'if the matrix has already been inverted and saved
        EntryMode = Me.AlternativeEntryMode
        AdaptMenuItems()
        Dim i, j As Integer
        If A(EntryMode).Defined Then
            For i = 0 To dtPrec.Rows.Count - 1
                For j = 1 To dtPrec.Columns.Count - 1
                    dtPrec.Rows(i)(j) = A(EntryMode).mat.x(i, j - 1)
                Next j
            Next i
        Else
            For i = 0 To dtPrec.Rows.Count - 1
                For j = 1 To dtPrec.Columns.Count - 1
                    dtPrec.Rows(i)(j) = DBNull.Value
                Next j
            Next i

        End If
    End Sub

    ''' <summary>
    ''' Shows the inverse of the current matrix in the other mode. The inverse is recomputed when
    ''' the grid changed or the other slot is empty; otherwise the stored inverse in A is displayed
    ''' again. EntryModeWithLastChange stays on the typed matrix, so Compute_Click still saves that
    ''' one as entered.
    ''' </summary>
    Private Sub mnuInvertMatrix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvertMatrix.Click
        Dim entriesCheck As Boolean
        Dim errMsg As String = String.Empty
        Dim inverse As MatrixStructure
        Dim ErrMsgTitle As String = "Invalid entry"
        Dim i, j As Integer

        ' Captured before StoreEntries, which would otherwise make the grid and A equal.
        Dim anyChangeFromStoredEntries As Boolean = AnyChange()
        Dim TargetMode As Integer = AlternativeEntryMode()
        ' Recomputing is needed when the grid was edited or the target slot has never been filled.
        If anyChangeFromStoredEntries Or Not A(TargetMode).Defined Then
            If anyChangeFromStoredEntries Then
                StoreEntries()
                EntryModeWithLastChange = EntryMode
            End If
            'verifie si les composantes de la matrice Precision sont toutes entrees
            entriesCheck = AllComponentsDefinedInPrecMatrix()

            'check that all entries are numeric
            If entriesCheck Then
                ' The inverse is attempted only when the matrix is positive definite. A dimension
                ' below 0 then means elimination met a zero pivot.
                entriesCheck = IsPositiveDefinite(A(EntryMode).mat)
                If entriesCheck Then
                    inverse = InverseMatrix(A(EntryMode).mat)
                    If inverse.dimension < 0 Then
                        errMsg = MatrixType(EntryMode) & " matrix is not invertible"
                        ErrMsgTitle = "Error"
                        entriesCheck = False
                    End If
                Else
                    errMsg = MatrixType(EntryMode) & " matrix is not positive definite"
                    ErrMsgTitle = "Incorrect values"
                End If
            Else
                errMsg = "All entries must be numeric"
            End If

            'Response
            If Not entriesCheck Then
                PopUpErrorMsg(AnyCommaInNumericEntry, errMsg, ErrMsgTitle, False)
                AnyCommaInNumericEntry = False
            Else

                ' The inverse becomes the stored matrix of the other mode and is shown in the
                ' grid.
                EntryMode = TargetMode
                For i = 0 To inverse.dimension - 1
                    For j = 0 To inverse.dimension - 1
                        A(EntryMode).mat.x(i, j) = inverse.x(i, j)
                    Next j
                Next
                A(EntryMode).Defined = True
                DisplayEntries()
                roMatrixEntries.Text = "Round-off " & MatrixType(EntryMode) & " Matrix entries"
                mnuIndependance.Text = "Set " & MatrixType(EntryMode) & " Off-Diagonal elements to 0"
                mnuClearEntries.Text = "Clear " & MatrixType(EntryMode) & " Matrix entries"
                'do this to be sure it resets
                lblCovariancePrecisionMatrix.Text = MatrixType(EntryMode) & " matrix"
            End If
        Else
            ' Nothing changed, so the stored inverse is displayed as it is.
            EntryMode = TargetMode
            DisplayEntries()
            roMatrixEntries.Text = "Round-off " & MatrixType(EntryMode) & " Matrix entries"
            mnuIndependance.Text = "Set " & MatrixType(EntryMode) & " Off-Diagonal elements to 0"
            mnuClearEntries.Text = "Clear " & MatrixType(EntryMode) & " Matrix entries"
            'do this to be sure it resets
            lblCovariancePrecisionMatrix.Text = MatrixType(EntryMode) & " matrix"
        End If

    End Sub

    ''' <summary>
    ''' Compares every grid cell with A(EntryMode). An undefined slot counts as a change.
    ''' </summary>
    Private Function AnyChange() As Boolean
        Dim anyChangeFromStoredEntries As Boolean
        Dim i, j As Integer
        If Not A(EntryMode).Defined Then
            anyChangeFromStoredEntries = True
        Else
            For i = 0 To dtPrec.Rows.Count - 1
                For j = 1 To dtPrec.Columns.Count - 1
                    If dtPrec.Rows(i)(j) <> A(EntryMode).mat.x(i, j - 1) Then
                        anyChangeFromStoredEntries = True
                        Exit For
                    End If
                Next j
                If anyChangeFromStoredEntries Then Exit For
            Next i
        End If
        Return anyChangeFromStoredEntries
    End Function
    ''' <summary>
    ''' The two modes are 0 and 1, so 1 - EntryMode always gives the other.
    ''' </summary>
    Private Function AlternativeEntryMode() As Integer
        Return 1 - EntryMode
    End Function

    ''' <summary>
    ''' Records the cell under the mouse only when the hit test lands on a cell, not on a header or
    ''' border.
    ''' </summary>
    Private Sub dgMeans_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgMeans.MouseDown
        Dim grid As DataGrid = DirectCast(sender, DataGrid)
        Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = grid.HitTest(e.X, e.Y)

        If (hti.Type = System.Windows.Forms.DataGrid.HitTestType.Cell) Then
            LastClicked.dgMeans.row = hti.Row
            LastClicked.dgMeans.col = hti.Column
        End If
    End Sub

    ''' <summary>
    ''' dgPrec_CurrentCellChanged compares the new current cell with this one to tell a click from
    ''' keyboard movement.
    ''' </summary>
    Private Sub dgPrec_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgPrec.MouseDown
        Dim grid As DataGrid = DirectCast(sender, DataGrid)
        Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = grid.HitTest(e.X, e.Y)

        If (hti.Type = System.Windows.Forms.DataGrid.HitTestType.Cell) Then
            LastClicked.dgPrec.row = hti.Row
            LastClicked.dgPrec.col = hti.Column
        End If

    End Sub

    ''' <summary>
    ''' First the previous cell is mirrored across the diagonal. The new cell is then redirected
    ''' when it is in the label column, or in the upper triangle while that is not editable.
    ''' Accepted cells become PreviousCell, and the caption then names the parameters of the current
    ''' cell.
    ''' </summary>
    Private Sub dgPrec_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgPrec.CurrentCellChanged
        Dim NewCell As PreviousCellStructure
        Dim CellInUpperTriangle As Boolean
        If Not SpecialPermission Then
            EnsureCovPrecSymetry(PreviousCell.row, PreviousCell.col)
            NewCell.row = dgPrec.CurrentCell.RowNumber
            NewCell.col = dgPrec.CurrentCell.ColumnNumber

            ' A click on a label goes back to the previous cell, unless that was (0, 0). Keyboard
            ' movement into the label column moves right to column 1.
            If NewCell.col = 0 Then
                If NewCell.row = LastClicked.dgPrec.row And NewCell.col = LastClicked.dgPrec.col Then
                    If PreviousCell.row > 0 Or PreviousCell.col > 0 Then dgPrec.CurrentCell = New DataGridCell(PreviousCell.row, PreviousCell.col)
                Else
                    dgPrec.CurrentCell = New DataGridCell(NewCell.row, 1)
                End If
            Else
                ' Grid column minus row greater than 1 means the upper triangle. Example: row 0,
                ' column 2 is matrix entry (0, 1).
                CellInUpperTriangle = (NewCell.col - NewCell.row > 1)
                If CellInUpperTriangle And Not UpperTriangularEditable Then
                    ' A click or a vertical move jumps to the mirror cell. Example: row 0, column
                    ' 2 goes to row 1, column 1, which is matrix entry (1, 0).
                    If NewCell.row = LastClicked.dgPrec.row And NewCell.col = LastClicked.dgPrec.col Then
                        dgPrec.CurrentCell = New DataGridCell(NewCell.col - 1, NewCell.row + 1)
                    ElseIf PreviousCell.col = NewCell.col Then
                        dgPrec.CurrentCell = New DataGridCell(NewCell.col - 1, NewCell.row + 1)
                    Else
                        ' Sideways movement into the upper triangle goes to column 1 of the next
                        ' row instead.
                        dgPrec.CurrentCell = New DataGridCell(NewCell.row + 1, 1)
                    End If
                Else
                    ' Only accepted cells are remembered, so they are the ones mirrored at the
                    ' next move.
                    PreviousCell.row = NewCell.row
                    PreviousCell.col = NewCell.col
                    LastVisited.dgPrec.row = NewCell.row
                    LastVisited.dgPrec.col = NewCell.col
                End If
            End If
        Else
            ' Even during an unselect move, the last edited cell is mirrored.
            EnsureCovPrecSymetry(PreviousCell.row, PreviousCell.col)
        End If

        Dim row As Integer = dgPrec.CurrentCell.RowNumber
        Dim col As Integer = dgPrec.CurrentCell.ColumnNumber
        ' The caption is shown only for value cells with a valid row.
        If row >= 0 And col >= 1 Then TellMePrecisionBetweenWhichParms(row, col)
    End Sub

    ''' <summary>
    ''' Shows the interval panel by sending the matrix panel back, and disables the matrix menu,
    ''' which applies only to the matrix path.
    ''' </summary>
    Private Sub btnRatherThroughIntervals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRatherThroughIntervals.Click
        Panel1.SendToBack()
        mnuEditMatrix.Enabled = False
    End Sub

    ''' <summary>
    ''' Brings the matrix path back and enables the matrix menu again.
    ''' </summary>
    Private Sub btnRatherThroughMultivariateNormal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRatherThroughMultivariateNormal.Click
        panelOddsRatioPriorIntervals.SendToBack()
        mnuEditMatrix.Enabled = True
    End Sub


    ''' <summary>
    ''' Loads the selected slope's limits into the two text boxes and makes that slope current for
    ''' later edits. A selection of -1 does nothing.
    ''' </summary>
    Private Sub OddsRatioSummary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OddsRatioSummary.SelectedIndexChanged
        Dim dp As Main.RegressionParmsPriorStructure
        Dim i As Integer = OddsRatioSummary.SelectedIndex
        If i < 0 Then Exit Sub
        lblOddsRatio.Text = "exp(b(" & Main.Problem.XVar(i).name & "))"
        If Topic = Main.PriorType.Design Then
            dp = Main.Problem.DesignPrior
        ElseIf Topic = Main.PriorType.Analysis Then
            dp = Main.Problem.AnalysisPrior
        End If
        MonitoringLogisticBetaPriorIntervalChanges = False
        OddsRatio0.Text = dp.LogisticBetaPriorInterval(i).LowerLimit
        OddsRatio1.Text = dp.LogisticBetaPriorInterval(i).UpperLimit
        MonitoringLogisticBetaPriorIntervalChanges = True
        CurrentLogisticBetaPriorIntervalIndex = i
    End Sub

    ''' <summary>
    ''' With no current slope, the list gets one line per predictor, with "?" for an empty limit.
    ''' With a current slope, only that line is replaced.
    ''' </summary>
    Private Sub UpdateOddsRatioSummary()
        Dim lowerlimit, upperlimit As String
        Dim whichParmPriorThroughInterval As String
        Dim kIndex As Integer
        Dim dp As Main.RegressionParmsPriorStructure
        If Topic = Main.PriorType.Design Then
            dp = Main.Problem.DesignPrior
        ElseIf Topic = Main.PriorType.Analysis Then
            dp = Main.Problem.AnalysisPrior
        End If
        If CurrentLogisticBetaPriorIntervalIndex < 0 Then
            For kIndex = 1 To Main.Problem.nXVars
                lowerlimit = CStr(IIf(dp.LogisticBetaPriorInterval(kIndex - 1).LowerLimit.Length > 0, dp.LogisticBetaPriorInterval(kIndex - 1).LowerLimit, "?"))
                upperlimit = CStr(IIf(dp.LogisticBetaPriorInterval(kIndex - 1).UpperLimit.Length > 0, dp.LogisticBetaPriorInterval(kIndex - 1).UpperLimit, "?"))
                OddsRatioSummary.Items.Add("exp(b(" & Main.Problem.XVar(kIndex - 1).name & ")): " & lowerlimit & " to " & upperlimit)
            Next kIndex
            Exit Sub
        Else
            lowerlimit = CStr(IIf(dp.LogisticBetaPriorInterval(CurrentLogisticBetaPriorIntervalIndex).LowerLimit.Length > 0, dp.LogisticBetaPriorInterval(CurrentLogisticBetaPriorIntervalIndex).LowerLimit, "?"))
            upperlimit = CStr(IIf(dp.LogisticBetaPriorInterval(CurrentLogisticBetaPriorIntervalIndex).UpperLimit.Length > 0, dp.LogisticBetaPriorInterval(CurrentLogisticBetaPriorIntervalIndex).UpperLimit, "?"))
            whichParmPriorThroughInterval = "exp(b(" & Main.Problem.XVar(CurrentLogisticBetaPriorIntervalIndex).name & ")): " & lowerlimit & " to " & upperlimit
            ' Insert and then remove the old line, which the insert pushed one place down.
            ' Example: index 2 inserts at 2 and removes at 3.
            OddsRatioSummary.Items.Insert(CurrentLogisticBetaPriorIntervalIndex, whichParmPriorThroughInterval)
            OddsRatioSummary.Items.RemoveAt(CurrentLogisticBetaPriorIntervalIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Writes the new lower limit into the current slope and refreshes its summary line, unless the
    ''' box is being filled by code.
    ''' </summary>
    Private Sub OddsRatio0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OddsRatio0.TextChanged
        Dim dp As Main.RegressionParmsPriorStructure
        If Not MonitoringLogisticBetaPriorIntervalChanges Then Exit Sub
        If Topic = Main.PriorType.Design Then
            dp = Main.Problem.DesignPrior
        ElseIf Topic = Main.PriorType.Analysis Then
            dp = Main.Problem.AnalysisPrior
        End If
        dp.LogisticBetaPriorInterval(CurrentLogisticBetaPriorIntervalIndex).LowerLimit = OddsRatio0.Text
        UpdateOddsRatioSummary()

    End Sub

    ''' <summary>
    ''' Same as OddsRatio0_TextChanged, but for the upper limit.
    ''' </summary>
    Private Sub OddsRatio1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OddsRatio1.TextChanged

        Dim dp As Main.RegressionParmsPriorStructure
        If Not MonitoringLogisticBetaPriorIntervalChanges Then Exit Sub
        If Topic = Main.PriorType.Design Then
            dp = Main.Problem.DesignPrior
        ElseIf Topic = Main.PriorType.Analysis Then
            dp = Main.Problem.AnalysisPrior
        End If
        dp.LogisticBetaPriorInterval(CurrentLogisticBetaPriorIntervalIndex).UpperLimit = OddsRatio1.Text
        UpdateOddsRatioSummary()
    End Sub

    ''' <summary>
    ''' Clears the selection of the current summary item.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OddsRatioSummary.SetSelected(OddsRatioSummary.SelectedIndex, False)
    End Sub

    ''' <summary>
    ''' Each slope needs a positive lower limit and an upper limit above it. The intercept needs
    ''' both limits strictly between 0 and 1, with lower below upper. Example: 0.5 to 2 passes for a
    ''' slope, while 2 to 2 fails. The first failure selects the slope concerned and shows a
    ''' message. On success the limits are saved into the matching prior and the dialog closes with
    ''' OK.
    ''' </summary>
    Private Sub btnOkThroughOddsRatioIntervals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkThroughOddsRatioIntervals.Click
        Dim validate As Boolean = True
        Dim lowerlimit, upperlimit As String
        Dim ErrMsg As String = String.Empty
        Dim dp As Main.RegressionParmsPriorStructure
        Dim p(1) As Double
        Dim kIndex As Integer

        If Topic = Main.PriorType.Design Then
            dp = Main.Problem.DesignPrior
        ElseIf Topic = Main.PriorType.Analysis Then
            dp = Main.Problem.AnalysisPrior
        End If

        If validate Then
            ' Stops at the first slope that fails, leaving p(0) holding that slope's lower limit
            ' for the upper-limit comparison.
            For kIndex = 0 To OddsRatioSummary.Items.Count - 1
                lowerlimit = dp.LogisticBetaPriorInterval(kIndex).LowerLimit
                If lowerlimit.Length = 0 Then
                    validate = False
                    ErrMsg = "Lower limit for " _
                           & "exp(b(" & Main.Problem.XVar(kIndex).name & ")) undefined."
                Else
                    If IsNumeric(lowerlimit) Then
                        p(0) = CDbl(lowerlimit)
                        If p(0) <= 0 Then validate = False
                    Else
                        validate = False
                    End If
                    If Not validate Then
                        ' Parmname index kIndex + 1 skips entry 0, which is the intercept, always
                        ' present for logistic problems.
                        ErrMsg = "Lower limit for " _
                               & "exp(b(" & Main.Problem.Parmname(kIndex + 1) & "))" _
                               & " must be a positive number."
                    Else
                        upperlimit = dp.LogisticBetaPriorInterval(kIndex).UpperLimit
                        If upperlimit.Length = 0 Then
                            validate = False
                            ErrMsg = "Upper limit for " _
                                   & "exp(b(" & Main.Problem.Parmname(kIndex + 1) & "))" _
                                   & " undefined."
                        ElseIf IsNumeric(upperlimit) Then
                            p(1) = CDbl(upperlimit)
                            If p(1) <= p(0) Then
                                validate = False
                                ErrMsg = "Lower limit must be smaller than Upper limit for " _
                                    & "exp(b(" & Main.Problem.Parmname(kIndex + 1) & "))."

                            End If
                        Else
                            validate = False
                            ErrMsg = "Upper limit for " _
                                    & "exp(b(" & Main.Problem.Parmname(kIndex + 1) & "))" _
                                    & " must be numeric."
                        End If
                    End If
                End If

                If Not validate Then
                    OddsRatioSummary.SetSelected(kIndex, True)
                    Exit For
                End If
            Next kIndex
        End If

        If validate Then
            'analysis prior at b0
            lowerlimit = p00.Text
            ' The intercept interval is checked only once all slopes have passed.
            If lowerlimit.Length = 0 Then
                validate = False
                ErrMsg = "Lower limit for " & lblLogitIntercept.Text.Trim & " undefined."
            Else
                If IsNumeric(lowerlimit) Then
                    p(0) = CDbl(lowerlimit)
                    ' A probability limit must lie strictly inside 0 to 1. Example: 0 or 1 is
                    ' rejected, 0.2 is accepted.
                    If p(0) <= 0 Or p(0) >= 1 Then
                        validate = False
                        ErrMsg = "Lower limit for " _
                               & lblLogitIntercept.Text.Trim _
                               & " must be a probability, that is, a number in ]0,1[."
                    Else
                        upperlimit = p01.Text
                        If upperlimit.Length = 0 Then
                            validate = False
                            ErrMsg = "Upper limit for " _
                                   & lblLogitIntercept.Text.Trim _
                                   & " undefined."
                        Else
                            If IsNumeric(upperlimit) Then
                                p(1) = CDbl(upperlimit)
                                ' For the upper limit, the bound 1 is checked before the
                                ' comparison with the lower limit.
                                If p(1) >= 1 Then
                                    validate = False
                                    ErrMsg = "Upper limit for " & lblLogitIntercept.Text.Trim _
                                            & " must be smaller than 1."
                                ElseIf p(1) <= p(0) Then
                                    validate = False
                                    ErrMsg = "Lower limit must be smaller than upper limit for " _
                                           & lblLogitIntercept.Text.Trim
                                End If
                            Else
                                validate = False
                                ErrMsg = "Upper limit for " _
                                       & lblLogitIntercept.Text.Trim _
                                       & " must be numeric."
                            End If
                        End If
                    End If
                Else
                    validate = False
                    ErrMsg = "Lower limit for " _
                           & lblLogitIntercept.Text.Trim _
                           & " must be numeric."
                End If
            End If
        End If

        If validate Then
            ' The panel label is saved only when it is not blank.
            Dim PriorLabel As String = lblPriorInterval.Text.Trim
            If Topic = Main.PriorType.Analysis Then
                'Analysis
                Main.Problem.AnalysisPrior.LogisticBetaPriorDefinedThroughInterval = True
                ' Limits are copied per slope for as many slopes as the summary list shows.
                For kIndex = 0 To OddsRatioSummary.Items.Count - 1
                    Main.Problem.AnalysisPrior.LogisticBetaPriorInterval(kIndex).LowerLimit = dp.LogisticBetaPriorInterval(kIndex).LowerLimit
                    Main.Problem.AnalysisPrior.LogisticBetaPriorInterval(kIndex).UpperLimit = dp.LogisticBetaPriorInterval(kIndex).UpperLimit
                Next kIndex
                Main.Problem.AnalysisPrior.LogisticBeta0PriorInterval.LowerLimit = p00.Text
                Main.Problem.AnalysisPrior.LogisticBeta0PriorInterval.UpperLimit = p01.Text
                If PriorLabel.Length > 0 Then Main.Problem.AnalysisPrior.LogisticBetaPriorIntervalLabel = PriorLabel
            ElseIf Topic = Main.PriorType.Design Then
                Main.Problem.DesignPrior.LogisticBetaPriorDefinedThroughInterval = True
                For kIndex = 0 To OddsRatioSummary.Items.Count - 1
                    Main.Problem.DesignPrior.LogisticBetaPriorInterval(kIndex).LowerLimit = dp.LogisticBetaPriorInterval(kIndex).LowerLimit
                    Main.Problem.DesignPrior.LogisticBetaPriorInterval(kIndex).UpperLimit = dp.LogisticBetaPriorInterval(kIndex).UpperLimit
                Next kIndex
                Main.Problem.DesignPrior.LogisticBeta0PriorInterval.LowerLimit = p00.Text
                Main.Problem.DesignPrior.LogisticBeta0PriorInterval.UpperLimit = p01.Text
                If PriorLabel.Length > 0 Then Main.Problem.DesignPrior.LogisticBetaPriorIntervalLabel = PriorLabel
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox(ErrMsg, MsgBoxStyle.Exclamation, "Entry error")
        End If

    End Sub

    ''' <summary>
    ''' Record layout: one header line, then for each record a label, a count, an intercept line and
    ''' one line per predictor. Each line holds a name followed by lower and upper limits. A record
    ''' is kept only when every current predictor name appears in it, and the position where each
    ''' one was found is recorded for reordering.
    ''' </summary>
    Private Sub ReadPreviousListLogit()
        'Previous / read
        'purpose : fill the listbox Previous.ListBox listing the previously 
        '          defined prior table

        Dim libfile As String = Main.Previous.LogitIntervals
        Dim lbl As String
        Dim nLevels As Integer
        ' Index 0 holds the intercept line, and 1..nXVars the predictor lines.
        Dim distrn(Main.Problem.nXVars) As String
        Dim index() As Integer
        Dim validate As Boolean = False
        Dim i, kIndex As Integer
        Dim component() As String
        ReDim index(Main.Problem.nXVars - 1)
        ReDim component(2)

        If System.IO.File.Exists(libfile) Then
            FileOpen(1, libfile, OpenMode.Input)
            'read String input
            'read header label
            Dim header As String
            header = LineInput(1)

            Do
                lbl = LineInput(1).Trim
                nLevels = CInt(LineInput(1))

                If nLevels = Main.Problem.nXVars Then

                    'read header
                    distrn(0) = LineInput(1).Trim
                    For i = 1 To nLevels
                        distrn(i) = LineInput(1).Trim
                    Next i

                    'check that all use same variable names
                    'and assign relationship index
                    Dim counter As Integer = 0
                    validate = False
                    For i = 1 To nLevels
                        ' Split with no arguments splits on whitespace, so component(0) is the
                        ' lowercased name, and the names are compared without regard to case.
                        component = distrn(i).ToLower.Split
                        Dim success As Boolean = False
                        For kIndex = 1 To nLevels
                            If component(0) = Main.Problem.XVar(kIndex - 1).name.ToLower Then
                                success = True
                                ' Maps current predictor kIndex to line i of the stored record.
                                index(kIndex - 1) = i
                                Exit For
                            End If
                        Next kIndex
                        If success Then
                            counter += 1
                        Else
                            Exit For
                        End If
                    Next i
                    ' Every stored line must match some current name; the first mismatch stops the
                    ' scan early.
                    If counter = nLevels Then validate = True

                    ' Sets past Main.max.nprevious are skipped, since CandidateLogitPrior was sized for
                    ' that many at load.
                    If validate And Main.nCandidatePriorThroughIntervals < Main.max.nprevious Then
                        AddCandidatePriorThroughIntervals(lbl, distrn, index)
                    End If

                Else
                    ' Records of another size have their intercept line and nLevels predictor
                    ' lines skipped, which keeps the reader aligned.
                    For i = 1 To nLevels + 1
                        LineInput(1)
                    Next i
                End If

            Loop Until EOF(1)

            FileClose(1)
        End If
    End Sub

    ''' <summary>
    ''' Appends one candidate. Slot 0 gets the intercept limits, and slots 1..nXVars get the slope
    ''' limits in current predictor order, through index.
    ''' </summary>
    Private Sub AddCandidatePriorThroughIntervals(ByVal lbl As String, ByVal prior() As String, ByVal index() As Integer)
        Dim component(2) As String

        ' Preserve keeps whatever a slot already held while sizing its arrays for nXVars + 1
        ' entries.
        ReDim Preserve Main.CandidateLogitPrior(Main.nCandidatePriorThroughIntervals).lower(Main.Problem.nXVars)
        ReDim Preserve Main.CandidateLogitPrior(Main.nCandidatePriorThroughIntervals).upper(Main.Problem.nXVars)

        Main.CandidateLogitPrior(Main.nCandidatePriorThroughIntervals).lbl = lbl

        ' The intercept line's second and third tokens are its lower and upper limits.
        component = prior(0).Split
        Main.CandidateLogitPrior(Main.nCandidatePriorThroughIntervals).lower(0) = component(1)
        Main.CandidateLogitPrior(Main.nCandidatePriorThroughIntervals).upper(0) = component(2)

        'add slopes
        For p As Integer = 1 To Main.Problem.nXVars
            'distrn(index) describes the index distribution
            'in the previous datasets that corresponded
            'to the variable of distrn(index)

            component = prior(index(p - 1)).Split
            Main.CandidateLogitPrior(Main.nCandidatePriorThroughIntervals).lower(p) = component(1)
            Main.CandidateLogitPrior(Main.nCandidatePriorThroughIntervals).upper(p) = component(2)
        Next p

        ' The shared counter advances only after the slot is filled, so the load code lists
        ' exactly the filled candidates.
        Main.nCandidatePriorThroughIntervals += 1
    End Sub

    ''' <summary>
    ''' Loads the chosen candidate into the intercept boxes, the summary list and the current
    ''' prior's slope limits.
    ''' </summary>
    Private Sub lbPreviousLogitIntervals_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbPreviousLogitIntervals.SelectedIndexChanged
        'allow to visualize prior distribution 
        'Problem / read: copy char[] components of Previous
        Dim previousOddsRatioSummaryIndex As Integer = OddsRatioSummary.SelectedIndex

        Dim i As Integer
        Dim lbln As Integer = lbPreviousLogitIntervals.SelectedIndex
        Dim lowerlimit, upperlimit As String
        Dim dp As Main.RegressionParmsPriorStructure

        If Topic = Main.PriorType.Design Then
            dp = Main.Problem.DesignPrior
        ElseIf Topic = Main.PriorType.Analysis Then
            dp = Main.Problem.AnalysisPrior
        End If


        lblPriorInterval.Text = Main.CandidateLogitPrior(lbln).lbl
        p00.Text = Main.CandidateLogitPrior(lbln).lower(0)
        p01.Text = Main.CandidateLogitPrior(lbln).upper(0)
        OddsRatioSummary.Items.Clear()
        For i = 1 To Main.Problem.nXVars
            lowerlimit = Main.CandidateLogitPrior(lbln).lower(i)
            upperlimit = Main.CandidateLogitPrior(lbln).upper(i)
            OddsRatioSummary.Items.Add("exp(b(" & Main.Problem.XVar(i - 1).name & ")) from " _
                & lowerlimit & " to " & upperlimit)
            dp.LogisticBetaPriorInterval(i - 1).LowerLimit = lowerlimit
            dp.LogisticBetaPriorInterval(i - 1).UpperLimit = upperlimit
        Next i

        ' Toggling through -1 makes OddsRatioSummary_SelectedIndexChanged run again for the same
        ' row, so the two limit boxes show the newly loaded values.
        If previousOddsRatioSummaryIndex > -1 Then
            OddsRatioSummary.SelectedIndex = -1
            OddsRatioSummary.SelectedIndex = previousOddsRatioSummaryIndex
        End If

    End Sub

    ''' <summary>
    ''' Record layout: one header line, then for each record a label, a count n, a means line, an
    ''' IsCov flag, a matrix line and n variable names. Records whose names match the current
    ''' predictors are kept, up to max.nprevious of them.
    ''' </summary>
    Private Sub ReadPreviousXDistrnsFile(ByVal libfile As String)

        Dim lbl As String = String.Empty
        Dim MeansInCharString As String
        Dim n, j As Integer
        Dim IsCov As Boolean
        Dim Scale As String
        Dim xnames(Main.Problem.nXVars - 1) As String
        Dim xnameIndex(Main.Problem.nXVars - 1) As Integer
        Dim countPrevious As Integer = 0


        If System.IO.File.Exists(libfile) Then
            FileOpen(1, libfile, OpenMode.Input)


            'read header label
            Dim header As String = LineInput(1)

            Do
                lbl = LineInput(1).Trim
                n = CInt(LineInput(1))

                If n = Main.Problem.nXVars Then

                    'read string input
                    MeansInCharString = System.Text.RegularExpressions.Regex.Replace(LineInput(1).Trim, "\s+", " ")
                    IsCov = CBool(LineInput(1))
                    ' Runs of whitespace in the means and matrix lines are collapsed to single
                    ' spaces before the lines are stored.
                    Scale = System.Text.RegularExpressions.Regex.Replace(LineInput(1).Trim, "\s+", " ")
                    'check that all use same variable names
                    'and assign relationship index
                    ' The names are read even when the record will not be kept, so the next read
                    ' starts on a label line.
                    For j = 1 To Main.Problem.nXVars
                        xnames(j - 1) = LineInput(1)
                    Next j

                    'check 1: that the distributions on X is has as many variables as current problem

                    If Main.MatchingVariableNames(xnames) And countPrevious < Main.max.nprevious Then
                        PreviousDistrns.Items.Add(lbl)
                        'read ok:
                        'assign values
                        PreviousMoments(countPrevious).label = lbl
                        PreviousMoments(countPrevious).means = MeansInCharString
                        PreviousMoments(countPrevious).IsCov = IsCov
                        PreviousMoments(countPrevious).scale = Scale


                        xnameIndex = VarnamesIndices(xnames)

                        'assign index correspondance 
                        'between PreviousDistmr index and Main.Problem.varname

                        For j = 0 To Main.Problem.nXVars - 1
                            PreviousMatchingVarnameIndex(countPrevious, j) = xnameIndex(j)

                        Next j
                        countPrevious += 1
                    End If
                Else
                    ' Skips the means, IsCov and matrix lines plus n names, which is n + 3 lines.
                    ' Example: n = 3 skips 6 lines.
                    For j = 1 To n + 3
                        LineInput(1)
                    Next j
                End If

            Loop Until EOF(1)

            FileClose(1)

            ' The list is shown only when some record was kept.
            PreviousDistrns.Visible = (countPrevious > 0)
        End If

    End Sub

    ''' <summary>
    ''' Row count is the number of predictors, plus one for the Intercept row that PopulateDataGrids
    ''' adds outside Preposterior. Every mean is set to 0.
    ''' </summary>
    Private Sub mnuSetMeansTo0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetMeansTo0.Click
        For i As Integer = 0 To Main.Problem.nXVars - 1 _
            + IIf(ModelWithIntercept = True And Topic <> PriorType.Preposterior, 1, 0)
            dtMeans.Rows(i)(1) = 0
        Next
    End Sub

    ''' <summary>
    ''' Writes the predictor count, intercept flag, topic and derived intercept tests into Label2 as
    ''' one line separated by semicolons.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Label2.Text = Main.Problem.nXVars.ToString & ";" & Main.Problem.ModelWithIntercept & ";" & Topic & ";" & 2 & ";" & (Topic <> PriorType.Preposterior) & ";" & (Main.Problem.ModelWithIntercept And Topic <> PriorType.Preposterior) & ";" & CStr(IIf(Main.Problem.ModelWithIntercept And Topic <> PriorType.Preposterior, 1, 0))
    End Sub

End Class
