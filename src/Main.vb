Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Starts the program and holds what every form shares: the problem being defined, the settings,
''' the libraries of earlier definitions and the helpers the forms call. The start is in
''' Main.Start.vb, the definition forms in Main.Define.vb, the run in Main.Run.vb and the output
''' file in Main.Output.vb.
''' </summary>
Public Module Main

#Region "Types"
    Public Enum PgmOption
        SSizeDetermination
        MySSizes
        ValidatePosteriorApproximation
        ResumePreviousProblem
    End Enum

    Public Enum PriorType
        Analysis = 0
        Design = 1
        Preposterior = 2
    End Enum

    '0 is Lambda (precision); 1 is Sigma (covariance)
    Public Enum MType
        LAMBDA = 0
        SIGMA = 1
    End Enum

    Public Enum MyView
        Hide = 0
        Show = 1
    End Enum

    ''' <summary>
    ''' Codes of the review sections; ProblemReviewal_Load refreshes the section named by ChangeParm.
    ''' </summary>
    Public Enum ChangeRegParm
        AnalysisBetaPriors = 0
        XMeans = 1
        DesignBetaPriors = 2
        HPDCriterion = 3
        SampleSizes = 5
        PostApproxSampleSize = 6
        MCMCChainLength = 9
    End Enum

    Public Enum Action
        feedingXColumnNames
    End Enum

    Public Structure MatrixStructure
        Dim dimension As Integer
        Dim x(,) As Double
    End Structure

    Public Structure LimitsStructure
        Dim LowerLimit As String
        Dim UpperLimit As String
    End Structure

    Public Structure XVarStructure
        Dim name As String
        Dim IsCont As Boolean
        Dim CenteringValue As String
        Dim WithMeasurementError As Boolean
        Dim LowerLimit As String
        Dim UpperLimit As String
    End Structure

    Public Structure RegressionParmsPriorStructure
        Dim label As String
        Dim Defined As Boolean
        Dim PriorMean() As Double
        Dim PriorCovarianceMatrix As MatrixStructure
        Dim PriorPrecisionMatrix As MatrixStructure
        Dim PriorPrecisionCovarianceMatrixDefinedThroughCovariance As Boolean
        Dim LogisticBetaPriorDefinedThroughInterval As Boolean
        Dim LogisticBetaPriorInterval() As LimitsStructure
        Dim LogisticBeta0PriorInterval As LimitsStructure
        Dim LogisticBetaPriorIntervalLabel As String
    End Structure

    Public Structure ProblemStructure
        Dim nXVars As Integer
        Dim XVar() As XVarStructure
        Dim Linear As Boolean
        Dim ModelWithIntercept As Boolean
        Dim xIsMultivNormal As Boolean
        Dim MBL As Boolean
        Dim Criterion As String
        Dim hpdlen As String
        Dim hpdcovg As String
        Dim OutQuantile As String
        Dim Outcome As String
        Dim UsingMODWOC As Boolean
        Dim MonitoredParm As Integer
        Dim ThetaWeight() As Double
        Dim ThetaExpression As String
        Dim BurnIn As Integer
        Dim Gibbs As Integer
        Dim InitialStep As Integer
        Dim MaxSSize As Integer
        Dim InitialSSize As Integer
        Dim WBMemoryClear As Integer
        Dim XSize As Integer
        Dim NLower As String
        Dim BisectionalSearch As Boolean
        Dim SaveSettingsAsDefault As Boolean
        Dim NList As String
        Dim nGivenN As Integer
        Dim OptSSize As String
        Dim OptSSizeRangeMidpoint As Integer
        Dim Out2Resume As String
        Dim OutputFile As String
        Dim Outfile As String
        Dim PlotOutputFile As String
        Dim PosteriorApproxMFRow As String
        Dim PosteriorApproxMFCol As String
        Dim PosteriorApproxXSize As String
        Dim Complete As Boolean
        Dim RunNow As Boolean
        Dim ScriptLabel As String
        Dim MinPromptWhenDone As Boolean
        Dim RunFromScripts As Boolean
        Dim DeleteScriptsAfterSubmission As Boolean
        Dim MyRCode As String
        Dim RCodeLabel As String
        Dim MyXObject As String
        Dim Parmname As ArrayList
        Dim SigmaUnifBound(,) As Double
        Dim XMeans() As Double
        Dim XCov As MatrixStructure
        Dim XPrec As MatrixStructure
        Dim XCovMatrixDefinedThroughCovariance As Boolean
        Dim XMomentsLabel As String
        Dim ClassicalME As Boolean
        Dim DesignPrior As RegressionParmsPriorStructure
        Dim AnalysisPrior As RegressionParmsPriorStructure
    End Structure

    Public Structure PreviousMomentsStructure
        Dim label As String
        Dim means As String
        Dim IsCov As Boolean
        Dim scale As String
    End Structure

    Public Structure RCodeStructure
        Dim lbl As String
        Dim code As String
    End Structure

    Public Structure ScriptStructure
        Dim lbl As String
        Dim fname As String
        Dim HtmlOutfile As String
        Dim EntryDate As Date
        Dim selected As Boolean
        Dim AskOverwritePermission As Boolean
        Dim IsForPosteriorApproxValidation As Boolean
    End Structure

    Public Structure CandidateLogitPriorStructure
        Dim lbl As String
        Dim lower() As String
        Dim upper() As String
    End Structure

    Public Structure ColumnTypeStructure
        Dim name As String
        Dim index As Integer
    End Structure

    Public Structure PkgStructure
        Dim name As String
        Dim Title As String
        Dim CurrentVersion As String
        Dim webpage As String
        Dim ChangeLog As String
    End Structure

    Public Structure LibraryPairStructure
        Dim linear As String
        Dim logistic As String
    End Structure

    Public Structure PreviousStructure
        Dim NValues As String
        Dim XMoments As String
        Dim Design As LibraryPairStructure
        Dim Analysis As LibraryPairStructure
        Dim LogitIntervals As String
    End Structure

    Public Structure OutfileStructure
        Dim DoNotAskMeAgain As String
    End Structure

    Public Structure AltTempDirStructure
        Dim location As String
        Dim lmax As Integer
    End Structure

    Public Structure MaxStructure
        Dim P As Integer
        Dim nlen As Integer
        Dim nprevious As Integer
    End Structure
#End Region

#Region "Globals"
    Public Problem As ProblemStructure
    Public userSelection As PgmOption
    Public previousUserSelection As PgmOption
    Public RevisitingProblem As Boolean
    Public ReviewingParms As Boolean
    Public ChangeParm As Integer = -1
    Public CovgIsFixed As Boolean = True
    Public Stat As String = "average"
    Public ItalianStyle As Boolean = (Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator = ",")
    Public Todo As Action
    Public MinBurnIn As Integer = 100
    Public AnalysisPriorDefined As Boolean
    Public XVarnamesSelectedLabel As String = String.Empty
    Public CandidateLogitPrior() As CandidateLogitPriorStructure
    Public nCandidatePriorThroughIntervals As Integer
    Public nScripts As Integer
    Public script() As ScriptStructure
    Public scriptindex() As Integer
    Public ScriptsOrder() As Integer = {1, 1}
    Public File2Resume As String = String.Empty
    Public File2ResumeIsOk As Boolean
    Public IsThisPkgOutput As Boolean
    Public ResumeErrorMsg As String = String.Empty
    Public MoreRecentVersion As String = String.Empty
    Public UserDefinedRCodeInThisPass As Boolean
    Public ValuesSeparator As String = ","
    Public AnyCommaInNumericEntryMsg As String
    Public MatrixType() As String = {"Precision", "Covariance"}

    Public Pkg As PkgStructure
    Public Previous As PreviousStructure
    Public Outfile As OutfileStructure
    Public AltTempDir As AltTempDirStructure
    Public max As MaxStructure
    Public MyPreviousRCode As String
    Public InstructionsManual As String
    Public TmpDir As String = String.Empty

    Public dtXMeans As New DataTable("XMeans")
    Public dtXPrec As New DataTable("XPrec")
    Public dtBetaDesignMeans As New DataTable("BetaDesignMeans")
    Public dtBetaDesignPrec As New DataTable("BetaDesignPrec")
    Public dtBetaAnalysisMeans As New DataTable("BetaAnalysisMeans")
    Public dtBetaAnalysisPrec As New DataTable("BetaAnalysisPrec")
    Public dtXVarnames As New DataTable("XVarnames")
    Public XVarColumnType() As DataColumn
    Public MyXVarColumnType() As ColumnTypeStructure
    Public MyColumnType(,,,) As ColumnTypeStructure
#End Region

#Region "Helpers"
    ''' <summary>
    ''' True if x (or y, when not empty) holds the decimal separator that the user's style forbids:
    ''' a comma unless ItalianStyle, a dot when ItalianStyle.
    ''' </summary>
    Public Function ForbiddenDecimalCharacter(ByVal x As String, Optional ByVal y As String = "") As Boolean
        Dim forbidden As String = IIf(ItalianStyle, "\.", ",")
        If Regex.IsMatch(x & String.Empty, forbidden) Then Return True
        If Len(y) > 0 Then Return Regex.IsMatch(y, forbidden)
        Return False
    End Function

    Public Function IsIntegerStr(ByVal x As String) As Boolean
        If Not IsNumeric(x) Then Return False
        Return CDbl(x) Mod 1 = 0
    End Function

    ''' <summary>
    ''' Trims and collapses runs of white space to single spaces: "  a   b " becomes "a b".
    ''' </summary>
    Public Function CleanString(ByVal s As String) As String
        Return Regex.Replace(s & String.Empty, "\s+", " ").Trim
    End Function

    Public Function nTokens(ByVal s As String) As Integer
        Return MySplit(s).Length
    End Function

    ''' <summary>
    ''' Splits a list of values separated by white space (or commas) into its tokens.
    ''' </summary>
    Public Function MySplit(ByVal s As String) As String()
        Dim t As String = CleanString(Regex.Replace(s & String.Empty, ",", " "))
        If t.Length = 0 Then Return New String() {}
        Return t.Split(" "c)
    End Function

    ''' <summary>
    ''' Sorts a(0) to a(lastIndex) in place, ascending unless descending.
    ''' </summary>
    Public Sub MySort(ByVal a() As Integer, ByVal lastIndex As Integer, ByVal descending As Boolean)
        If lastIndex < 1 Then Exit Sub
        Array.Sort(a, 0, lastIndex + 1)
        If descending Then Array.Reverse(a, 0, lastIndex + 1)
    End Sub

    ''' <summary>
    ''' "50 100 200" becomes "50, 100, 200", as nvalues shows its list.
    ''' </summary>
    Public Function MySeparatedList(ByVal s As String) As String
        Return String.Join(ValuesSeparator & " ", MySplit(s))
    End Function

    ''' <summary>
    ''' The inverse of MySeparatedList: values separated by single spaces.
    ''' </summary>
    Public Function NoSep(ByVal s As String) As String
        Return String.Join(" ", MySplit(s))
    End Function

    Public Function UCFirst(ByVal s As String) As String
        If Len(s) = 0 Then Return String.Empty
        Return s.Substring(0, 1).ToUpper & s.Substring(1)
    End Function

    Public Function DefinedStr(ByVal s As String) As Boolean
        Return Len(s) > 0
    End Function

    Public Function ForcedHtmlExtension(ByVal file As String, ByVal ext As String) As String
        Return Path.ChangeExtension(file, ext)
    End Function

    ''' <summary>
    ''' Opens a document or a link with the desktop's program: through the shell on Windows,
    ''' through xdg-open elsewhere.
    ''' </summary>
    Public Sub OpenDocument(ByVal target As String)
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            Process.Start(target)
        Else
            Dim psi As New ProcessStartInfo("xdg-open", """" & target & """")
            psi.UseShellExecute = False
            Process.Start(psi)
        End If
    End Sub

    ''' <summary>
    ''' Writes text to file as it is.
    ''' </summary>
    Public Sub WriteTextFile(ByVal file As String, ByVal text As String)
        FileOpen(1, file, OpenMode.Output)
        Print(1, text)
        FileClose(1)
    End Sub

    ''' <summary>
    ''' The lines of a text file.
    ''' </summary>
    Public Function ReadTextLines(ByVal file As String) As String()
        Dim lines(-1) As String
        FileOpen(1, file, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        Do While Not EOF(1)
            ReDim Preserve lines(lines.Length)
            lines(lines.Length - 1) = LineInput(1)
        Loop
        FileClose(1)
        Return lines
    End Function

    Public Function IsWritableDirectory(ByVal dir As String) As Boolean
        Try
            Dim probe As String = Path.Combine(dir, "~" & Pkg.name & ".tmp")
            WriteTextFile(probe, Pkg.name)
            File.Delete(probe)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows an error. When forbiddenDecimal is set the entry held a decimal separator that the
    ''' user's style does not allow. A string as fourth argument is the title of the message.
    ''' </summary>
    Public Sub PopUpErrorMsg(ByVal forbiddenDecimal As Boolean, ByVal msg As String, ByVal title As String, ByVal fourth As Object)
        If forbiddenDecimal Then
            msg = AnyCommaInNumericEntryMsg
            title = "Ambiguous values"
        ElseIf TypeOf fourth Is String Then
            title = fourth
        End If
        MsgBox(msg, MsgBoxStyle.Exclamation, title)
    End Sub

    Public Function NContVars() As Integer
        Dim n As Integer = 0
        For i As Integer = 0 To Problem.nXVars - 1
            If Problem.XVar(i).IsCont Then n += 1
        Next
        Return n
    End Function

    Public Function AnyMeasurementError() As Boolean
        For i As Integer = 0 To Problem.nXVars - 1
            If Problem.XVar(i).WithMeasurementError Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' b(x) for one coefficient (exp(b(x)) in a logistic model), or the linear combination.
    ''' </summary>
    Public Function theMonitoredParm() As String
        If Problem.MonitoredParm >= 0 Then
            Dim b As String = "b(" & Problem.XVar(Problem.MonitoredParm).name & ")"
            Return IIf(Problem.Linear, b, "exp(" & b & ")")
        End If
        If Len(Problem.ThetaExpression) > 0 Then Return Problem.ThetaExpression
        Dim s As String = String.Empty
        For i As Integer = 0 To Problem.nXVars - 1
            If Problem.ThetaWeight(i) <> 0 Then s &= ThetaWeightText(CStr(Problem.ThetaWeight(i)), i)
        Next
        Return Regex.Replace(s, "^\+ ", String.Empty)
    End Function

    ''' <summary>
    ''' List text of term i of the linear combination, e.g. "+ 2*b(x.1)" or "- 1*b(x.2)"; a weight
    ''' that is not a number shows as typed, such as "??".
    ''' </summary>
    Public Function ThetaWeightText(ByVal w As Object, ByVal i As Integer) As String
        Dim valueWithSignIfNeeded As String = CStr(w)
        If IsNumeric(w) Then
            valueWithSignIfNeeded = IIf(CDbl(w) < 0, "- ", "+ ") & CStr(Math.Abs(CDbl(w)))
        End If
        Return valueWithSignIfNeeded & "*b(" & Problem.XVar(i).name & ")"
    End Function

    ''' <summary>
    ''' FixedParm(True) names the quantity that is fixed, FixedParm(False) gives its value.
    ''' </summary>
    Public Function FixedParm(ByVal name As Boolean) As String
        If name Then Return IIf(CovgIsFixed, "coverage", "length")
        Return IIf(CovgIsFixed, Problem.hpdcovg, Problem.hpdlen)
    End Function

    ''' <summary>
    ''' Names the estimated summary: -1 the average, 0.5 the median, else a worst-outcome quantile.
    ''' </summary>
    Public Function Outcome(ByVal q As String) As String
        Dim what As String = IIf(CovgIsFixed, "length", "coverage")
        If Val(q) = -1 Then Return "average " & what
        If Val(q) = 0.5 Then Return "median " & what
        Return CStr(100 * Val(q)) & "% worst-outcome " & what
    End Function

    Public Function MatchingVariableNames(ByVal names() As String) As Boolean
        If names.Length <> Problem.nXVars Then Return False
        For Each idx As Integer In VarnamesIndices(names)
            If idx < 0 Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' For each current variable j, its position in names (-1 when it is not there).
    ''' </summary>
    Public Function VarnamesIndices(ByVal names() As String) As Integer()
        Dim idx(Problem.nXVars - 1) As Integer
        For j As Integer = 0 To Problem.nXVars - 1
            idx(j) = Array.IndexOf(names, Problem.XVar(j).name)
        Next
        Return idx
    End Function

    ''' <summary>
    ''' Row names of the beta prior grids: MyColumnType(f, kind, 1, j) is b(x_j) for j = 1 to
    ''' nXVars and the intercept for j = nXVars + 1; kind 1 is the design, 2 the analysis prior;
    ''' f 0 serves PrecisionMatrix and 1 ProblemReviewal.
    ''' </summary>
    Public Sub DefineColumnTypes(ByVal kind As Integer)
        If MyColumnType Is Nothing Then ReDim MyColumnType(1, 2, 1, Problem.nXVars + 1)
        If MyColumnType.GetUpperBound(3) <> Problem.nXVars + 1 Then ReDim MyColumnType(1, 2, 1, Problem.nXVars + 1)
        For f As Integer = 0 To 1
            For j As Integer = 1 To Problem.nXVars
                MyColumnType(f, kind, 1, j).name = "b(" & Problem.XVar(j - 1).name & ")"
                MyColumnType(f, kind, 1, j).index = j
            Next
            MyColumnType(f, kind, 1, Problem.nXVars + 1).name = "Intercept"
            MyColumnType(f, kind, 1, Problem.nXVars + 1).index = 0
        Next
    End Sub

    Public Sub DefineAllColumnTypes()
        DefineColumnTypes(1)
        DefineColumnTypes(2)
    End Sub

    ''' <summary>
    ''' Adds the columns of a means table (name, value) and of a matrix table (name, one column
    ''' per parameter) to the given tables and binds them to their grids. Topic 2 is the X
    ''' distribution (no intercept); 0 and 1 the analysis and design priors.
    ''' </summary>
    Public Sub DefineDataTableColumns(ByVal topic As Integer, ByVal dgMeans As DataGrid, ByVal dgPrec As DataGrid, _
                                      ByVal dtMeans As DataTable, ByVal dtPrec As DataTable, ByVal forReview As Boolean)
        Dim K As Integer = Problem.nXVars
        If topic <> PriorType.Preposterior And (Problem.ModelWithIntercept Or Not Problem.Linear) Then K += 1
        dtMeans.Columns.Add(New DataColumn(IIf(topic = PriorType.Preposterior, "Variable", "Parameter"), GetType(String)))
        dtMeans.Columns.Add(New DataColumn("Mean", GetType(Double)))
        dtPrec.Columns.Add(New DataColumn(" ", GetType(String)))
        For j As Integer = 1 To K
            dtPrec.Columns.Add(New DataColumn(CStr(j), GetType(Double)))
        Next
        dgMeans.DataSource = dtMeans
        dgPrec.DataSource = dtPrec
        dgMeans.ReadOnly = forReview
        dgPrec.ReadOnly = forReview
    End Sub
#End Region

End Module
