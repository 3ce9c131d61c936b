' Drives the problem review form: most buttons record in ChangeParm which group of settings the
' user wants to edit and close the form with DialogResult.OK, so the caller can read ChangeParm.
' Register and SaveAs write into the shared Problem object, and the output-file label's text
' decides whether Ok and Register are enabled. The Populate…WhenRevisitingProblem routines fill
' the dtMX, dtPX, dtMD, dtPD, dtMA and dtPA tables from Problem. PopulateScrollDownMenu lists the
' sections that fit the current userSelection and model. A choice in that list reaches ChangeFocus
' through ChangeFocusCall.
Option Explicit On

Partial Public Class ProblemReviewal
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------
    'Variables needed to process measurement error panel
    '----------------------------------------------------

    Private Enum ReviewalFormIndex
        ''' <summary>
        ''' Each value is passed to FormName to get a section's label and to ChangeFocus to select a
        ''' section.
        ''' </summary>
        BetaDistrn = 0
        BetaDistrnAnalysis = 1
        BetaDistrnDesign = 2
        CenteringValues = 3
        MCMCSettings = 4
        MeasurementError = 5
        MySSizes = 6
        PosteriorApproxValidationSettings = 7
        RegressionError = 8
        SSizeCriterion = 9
        XDistrn = 10
    End Enum

    ''' <summary>
    ''' Setting DialogResult to anything but None hides a modally shown form and hands that value to
    ''' the caller, which then acts on ChangeParm.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        ChangeParm = ChangeRegParm.SampleSizes
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        ChangeParm = ChangeRegParm.HPDCriterion
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub lblSSizeCriterion_Click(ByVal sender As Object, ByVal e As EventArgs)
        ChangeFocus(ReviewalFormIndex.RegressionError)
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        ChangeParm = ChangeRegParm.HPDCriterion
        Me.DialogResult = DialogResult.OK
    End Sub

    '------------------------------------------------------------------------------------------
    ' Registers current problem in the configuration file, so that the problem can be retrieved
    '------------------------------------------------------------------------------------------
    Private Sub Register_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Register.Click
        Dim dlData As New ProblemLabel
        ' An output file is required before registering, except when validating the posterior
        ' approximation.
        If userSelection <> PgmOption.ValidatePosteriorApproximation And Not DefinedStr(Problem.Outfile) Then
            MsgBox("Please first select Output File location through top-left menu", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Output File location")
            Exit Sub
        End If
        ' The review form is hidden while the modal label dialog is open and shown again once it
        ' closes, whatever the user chose.
        Me.Hide()
        dlData.ShowDialog()
        Me.Show()
        ' On cancel, Problem is left untouched and the review form stays open.
        If dlData.DialogResult = Windows.Forms.DialogResult.OK Then
            Problem.ScriptLabel = dlData.ThisProblemLabel 'This label will contain the name used to refer to this problem in the setup file.
            Problem.MinPromptWhenDone = minimized.Checked
            ' The problem is stored under its label rather than run now, and parameter review
            ' ends.
            Problem.RunNow = False
            ReviewingParms = False
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Also handles clicks on the output-file label and link.
    ''' </summary>
    Private Sub SaveAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveAs.Click, lbloutfile.Click, lnkOutputLocation.Click
        SaveFileDialog1.Title = "Save " & Pkg.name & " Output File to"
        SaveFileDialog1.Filter = Pkg.name & " Output File (*.html)|*.html"
        SaveFileDialog1.ShowDialog()
        ' The dialog's result isn't checked; an empty FileName, as when nothing was ever chosen,
        ' leaves Outfile as it was.
        If SaveFileDialog1.FileName <> String.Empty Then
            Problem.Outfile = ForcedHtmlExtension(SaveFileDialog1.FileName, "html")
            ' Changing this label fires outputFileLocation_change, which enables Ok and Register.
            lbloutfile.Text = Problem.Outfile
        End If
    End Sub

    Private Sub outputFileLocation_change(ByVal sender As Object, ByVal e As EventArgs) Handles lbloutfile.TextChanged
        ' An empty label or the placeholder "(to be specified)" both count as no output file, and
        ' Ok and Register stay disabled until a file is chosen.
        Dim outfileUndefined As Boolean = lbloutfile.Text.Length = 0 Or lbloutfile.Text = "(to be specified)"
        Ok.Enabled = Not outfileUndefined
        Register.Enabled = Not outfileUndefined
    End Sub

    Private Sub ViewInstructions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem4.Click
        OpenDocument(InstructionsManual)
    End Sub

    Private Sub ChangePosteriorApproxSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChangePosteriorApproxSettings.Click
        ChangeParm = ChangeRegParm.MCMCChainLength
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub ChangePosteriorApproxNs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChangePosteriorApproxNs.Click
        ChangeParm = ChangeRegParm.PostApproxSampleSize
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub htmlOut_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles htmlOut.LinkClicked
        ' OpenDocument opens the output path with the desktop's program for that file type.
        OpenDocument(htmlOut.Text)
    End Sub

    Private Sub RCode_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles RCode.Enter
        RCodeCannotBeModified.Visible = True
    End Sub

    ''' <summary>
    ''' The plain and the interval-based analysis prior panels both lead to the same change request.
    ''' </summary>
    Private Sub btnChangeAnalysisPrior_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChangeAnalysisPrior.Click, btnChangeAnalysisPriorThroughIntervals.Click
        ChangeParm = ChangeRegParm.AnalysisBetaPriors
        Me.DialogResult = DialogResult.OK
    End Sub

    '''<summary>
    ''' Get a string and return a string with the same content, but written as a number
    ''' in scientific format, if necessary to keep it within MaxWidth characters (length of representation).
    '''</summary>
    Private Function AsScientificWhenNecessary(ByVal StrNumber As String, Optional ByVal MaxWidth As Integer = 5) As String
        ' With ItalianStyle the decimal separator is a comma, so the decimal-point search below
        ' looks for "," instead.
        Dim decPoint As String = IIf(ItalianStyle, ",", ".")
        Dim TrimmedNumber As String = StrNumber.Trim
        ' A minus sign is set before the digits, which then get one character less.
        If TrimmedNumber.StartsWith("-") Then Return "-" & AsScientificWhenNecessary(TrimmedNumber.Substring(1), MaxWidth - 1)

        ' Worked examples for MaxWidth 5: "1234" is returned as is; "100000" becomes "1e5";
        ' "123456" becomes "1.2e5"; "123456.7" (point at index 6) becomes "1.2e5"; "1234.5678"
        ' (point at index 4) is returned unchanged even though it is 9 characters long. "-123456"
        ' recurses with MaxWidth 4 and gives "-1.2e5". Later digits are dropped, not rounded. An
        ' empty string comes back empty.
        Dim n As Integer = TrimmedNumber.Length
        If n > MaxWidth Then
            Dim pos As Integer = TrimmedNumber.IndexOf(decPoint)
            If pos < 0 Then 'Integer number; no need to do any fixing unless very long
                ' True when any digit after the first is nonzero, yet only the second digit is
                ' shown: "100005" gives "1.0e5".
                Dim displayDecPoint As Boolean = TrimmedNumber.Substring(1).Replace("0", "").Length > 0
                If displayDecPoint Then
                    Return TrimmedNumber.Substring(0, 1) & decPoint & TrimmedNumber.Substring(1, 1) & "e" & (n - 1)
                Else
                    Return TrimmedNumber.Substring(0, 1) & "e" & (n - 1)
                End If
            Else
                If pos >= MaxWidth Then
                    ' The point's index equals the count of integer digits, so the exponent is
                    ' that count minus one.
                    Return TrimmedNumber.Substring(0, 1) & decPoint & TrimmedNumber.Substring(1, 1) & "e" & (pos - 1)
                Else
                    Return TrimmedNumber
                End If
            End If
        Else
            Return TrimmedNumber
        End If

    End Function 'AsScientificWhenNecessary

    ''' <summary>
    ''' Clears dtTarget and adds one row per row of dtSrc. Column 0 copies the name, and columns 1
    ''' to dimension take row varNo of matrix, where varNo counts dtSrc rows from 0. dtSrc must
    ''' therefore list variables in matrix order and have no more rows than the matrix, and dtTarget
    ''' needs at least dimension + 1 columns.
    ''' </summary>
    Private Sub PopulatePrecTable(ByRef dtTarget As DataTable, ByVal matrix As MatrixStructure, ByVal dtSrc As DataTable)
        'Assumes matrix shows in dtSrc at least the covariates corresponding to numeric variables
        Dim dr, myRow As DataRow
        Dim i, varNo As Integer
        varNo = -1
        dtTarget.Clear()
        For Each dr In dtSrc.Rows
            myRow = dtTarget.NewRow
            myRow(0) = dr(0) 'Copy name of variable
            varNo = varNo + 1
            For i = 0 To matrix.dimension - 1 'Insert each line of matrix X as a new row in dtTarget
                myRow(i + 1) = matrix.x(varNo, i)
            Next i
            dtTarget.Rows.Add(myRow)
        Next
        ' Stops a bound grid from offering a blank new row.
        dtTarget.DefaultView.AllowNew = False
    End Sub

    ''' <summary>
    ''' Copies by column position, so dtTarget needs at least as many columns as dtSrc. The existing
    ''' rows of dtTarget are cleared first.
    ''' </summary>
    Private Sub CopyDataTable(ByVal dtSrc As DataTable, ByRef dtTarget As DataTable)
        Dim dr, myRow As DataRow
        Dim nCol As Integer = dtSrc.Columns.Count, i As Integer
        dtTarget.Clear()
        For Each dr In dtSrc.Rows
            myRow = dtTarget.NewRow
            For i = 0 To nCol - 1
                myRow(i) = dr(i) 'Copy i-th column
            Next
            dtTarget.Rows.Add(myRow)
        Next
        dtTarget.DefaultView.AllowNew = False
    End Sub

    Private Sub MenuIndexDropDownList_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuIndexDropDownList.TextChanged
        ChangeFocusCall(MenuIndexDropDownList.Text)
    End Sub

    ''' <summary>
    ''' Select Case runs the first Case whose FormName equals the label and calls ChangeFocus with
    ''' the index listed there. Text matching no label leaves focus unchanged.
    ''' </summary>
    Private Sub ChangeFocusCall(ByVal formLabel As String)
        Select Case formLabel
            Case FormName(ReviewalFormIndex.BetaDistrn)
                ChangeFocus(ReviewalFormIndex.BetaDistrnDesign)
            Case FormName(ReviewalFormIndex.BetaDistrnDesign)
                ChangeFocus(ReviewalFormIndex.BetaDistrnDesign)
            Case FormName(ReviewalFormIndex.BetaDistrnAnalysis)
                ChangeFocus(ReviewalFormIndex.BetaDistrn)
            Case FormName(ReviewalFormIndex.CenteringValues)
                ChangeFocus(ReviewalFormIndex.BetaDistrnAnalysis)
            Case FormName(ReviewalFormIndex.MCMCSettings)
                ChangeFocus(ReviewalFormIndex.SSizeCriterion)
            Case FormName(ReviewalFormIndex.MeasurementError)
                ChangeFocus(ReviewalFormIndex.MCMCSettings)
            Case FormName(ReviewalFormIndex.MySSizes)
                ChangeFocus(ReviewalFormIndex.MeasurementError)
            Case FormName(ReviewalFormIndex.PosteriorApproxValidationSettings)
                ChangeFocus(ReviewalFormIndex.MySSizes)
            Case FormName(ReviewalFormIndex.MeasurementError)
                ChangeFocus(ReviewalFormIndex.PosteriorApproxValidationSettings)
            Case FormName(ReviewalFormIndex.SSizeCriterion)
                ChangeFocus(ReviewalFormIndex.RegressionError)
            Case FormName(ReviewalFormIndex.RegressionError)
                ChangeFocus(ReviewalFormIndex.PosteriorApproxValidationSettings)
            Case FormName(ReviewalFormIndex.XDistrn)
                ChangeFocus(ReviewalFormIndex.XDistrn)
        End Select
    End Sub

    Private Sub MeasErrorVariablesList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeasErrorVariablesList.SelectedIndexChanged
        ' MeasErrorVarNo turns a position in the list into an index into Problem.XVar, whose
        ' limits are shown as "(lower, upper)".
        Dim vNo As Integer = MeasErrorVarNo(MeasErrorVariablesList.SelectedIndex)
        lblMEab.Text = "(" & Problem.XVar(vNo).LowerLimit & ", " & Problem.XVar(vNo).UpperLimit & ")"
    End Sub


    '   Programming note! Next procedures PopulateXGridsWhenRevisitingProblem, PopulateBetaDesignGridsWhenRevisitingProblem and
    '   PopulateBetaAnalysisGridsWhenRevisitingProblem are used both here and in ReviewChangedProblem; therefore, the objects DataTable
    '   and AddDataGrid should be both in the declaration of ProblemReviewal and ReviewChangedProblem when these procedures are called.
    '   It is therefore imperative to update either both or none of these procedures when a change is implemented to one of them!
    Private Sub PopulateXGridsWhenRevisitingProblem() 'Note: DataTables dtMX and dtPX need NOT be cleared because they are pre-populated using file RegrParms.txt
        ' Appends rows to dtMX and dtPX without clearing them.
        Dim i, j As Integer
        Dim dr As DataRow
        Dim myX As MatrixStructure

        'Center values
        For i = 0 To Problem.nXVars - 1
            dr = dtMX.NewRow
            ' Concatenating String.Empty turns a Nothing name into an empty string before it is
            ' stored.
            dr(0) = Problem.XVar(i).name & String.Empty
            dr(1) = Problem.XMeans(i)
            dtMX.Rows.Add(dr)
        Next i
        dtMX.DefaultView.AllowNew = False

        'Precision
        If Problem.XCovMatrixDefinedThroughCovariance Then
            myX = Problem.XCov
        Else
            myX = Problem.XPrec
        End If
        For i = 0 To Problem.nXVars - 1
            dr = dtPX.NewRow
            dr(0) = Problem.XVar(i).name
            ' Fills the full nXVars by nXVars matrix, one row per X variable.
            For j = 0 To Problem.nXVars - 1
                dr(j + 1) = myX.x(i, j)
            Next j
            dtPX.Rows.Add(dr)
        Next i
        dtPX.DefaultView.AllowNew = False

        lblSigmaLambda.Text = IIf(Problem.XCovMatrixDefinedThroughCovariance, ", S =", ", L =")
    End Sub

    Private Sub PopulateBetaDesignGridsWhenRevisitingProblem()
        Dim i, j As Integer
        Dim dr As DataRow
        Dim myW As MatrixStructure

        'Means
        i = 0
        ' An intercept row exists when the model has an intercept or is not linear. i then offsets
        ' the PriorMean index: with nXVars = 2 and an intercept, rows Intercept, var 1 and var 2
        ' read PriorMean(0), (1) and (2); without one, var 1 reads PriorMean(0).
        If Problem.ModelWithIntercept Or Not Problem.Linear Then
            dr = dtMD.NewRow
            dr(0) = "Intercept"
            dr(1) = Problem.DesignPrior.PriorMean(0)
            dtMD.Rows.Add(dr)
            i += 1
        End If
        For j = 1 To Problem.nXVars
            dr = dtMD.NewRow
            dr(0) = MyColumnType(1, 1, 1, j).name
            dr(1) = Problem.DesignPrior.PriorMean(i)
            dtMD.Rows.Add(dr)
            i += 1
        Next j
        dtMD.DefaultView.AllowNew = False

        'Precision
        If Problem.DesignPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance Then
            myW = Problem.DesignPrior.PriorCovarianceMatrix
        Else
            myW = Problem.DesignPrior.PriorPrecisionMatrix
        End If
        ' Row labels use MyColumnType index nXVars + 1 for row 0 and i for later rows. With nXVars
        ' = 2 and dimension 3 the labels come from indexes 3, 1, 2. j is then reused as the column
        ' counter.
        For i = 0 To myW.dimension - 1
            dr = dtPD.NewRow
            j = IIf(i = 0, Problem.nXVars + 1, i)
            dr(0) = MyColumnType(1, 1, 1, j).name
            For j = 0 To myW.dimension - 1
                dr(j + 1) = myW.x(i, j)
            Next j
            dtPD.Rows.Add(dr)
        Next i
        dtPD.DefaultView.AllowNew = False

        DesignBetacovprecLargeSymbol.Text = IIf(Problem.DesignPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance, ", S =", ", L =")

    End Sub

    ''' <summary>
    ''' Mirrors the design routine above but reads AnalysisPrior, fills dtMA and dtPA, and passes 2
    ''' as the second MyColumnType argument.
    ''' </summary>
    Private Sub PopulateBetaAnalysisGridsWhenRevisitingProblem()
        Dim i, j As Integer
        Dim dr As DataRow
        Dim myW As MatrixStructure

        'Means
        i = 0
        If Problem.ModelWithIntercept Or Not Problem.Linear Then
            dr = dtMA.NewRow
            dr(0) = "Intercept"
            dr(1) = Problem.AnalysisPrior.PriorMean(0)
            dtMA.Rows.Add(dr)
            i += 1
        End If
        For j = 1 To Problem.nXVars
            dr = dtMA.NewRow
            dr(0) = MyColumnType(1, 2, 1, j).name
            dr(1) = Problem.AnalysisPrior.PriorMean(i)
            dtMA.Rows.Add(dr)
            i += 1
        Next j
        dtMA.DefaultView.AllowNew = False

        'Precision
        If Problem.AnalysisPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance Then
            myW = Problem.AnalysisPrior.PriorCovarianceMatrix
        Else
            myW = Problem.AnalysisPrior.PriorPrecisionMatrix
        End If
        For i = 0 To myW.dimension - 1
            dr = dtPA.NewRow
            j = IIf(i = 0, Problem.nXVars + 1, i)
            dr(0) = MyColumnType(1, 2, 1, j).name
            For j = 0 To myW.dimension - 1
                dr(j + 1) = myW.x(i, j)
            Next j
            dtPA.Rows.Add(dr)
        Next i
        dtPA.DefaultView.AllowNew = False

        AnalysisBetacovprecLargeSymbol.Text = IIf(Problem.AnalysisPrior.PriorPrecisionCovarianceMatrixDefinedThroughCovariance, ", S =", ", L =")
    End Sub

    Private Sub PopulateScrollDownMenu()
        ' Clearing first keeps repeated calls from adding duplicate entries.
        MenuIndexDropDownList.Items.Clear()
        ' Model sections are listed only outside posterior-approximation validation. That is why
        ' MCMCSettings is added again in the validation branch below without being listed twice.
        If userSelection <> PgmOption.ValidatePosteriorApproximation Then
            MenuIndexDropDownList.Items.Add(FormName(ReviewalFormIndex.MCMCSettings))
            MenuIndexDropDownList.Items.Add(FormName(ReviewalFormIndex.XDistrn))
            ' The regression error section applies only to linear models.
            If Problem.Linear Then MenuIndexDropDownList.Items.Add(FormName(ReviewalFormIndex.RegressionError))

            ' Without MBL a single combined beta prior entry is listed; with MBL the design and
            ' analysis priors get separate entries.
            If Not Problem.MBL Then
                MenuIndexDropDownList.Items.Add(FormName(ReviewalFormIndex.BetaDistrn))
            Else
                MenuIndexDropDownList.Items.Add(FormName(ReviewalFormIndex.BetaDistrnDesign))
                MenuIndexDropDownList.Items.Add(FormName(ReviewalFormIndex.BetaDistrnAnalysis))
            End If
            MenuIndexDropDownList.Items.Add(FormName(ReviewalFormIndex.MeasurementError))
            ' Centering values are offered only when X is not multivariate normal and at least one
            ' continuous variable exists.
            If Not Problem.xIsMultivNormal Then
                If NContVars() > 0 Then MenuIndexDropDownList.Items.Add(FormName(ReviewalFormIndex.CenteringValues))
            End If
        End If
        ' The closing entries depend on the program option: the sample-size criterion, the user's
        ' own sample sizes, or MCMC and validation settings.
        If userSelection = PgmOption.SSizeDetermination Then
            MenuIndexDropDownList.Items.Add(FormName(ReviewalFormIndex.SSizeCriterion))
        ElseIf userSelection = PgmOption.MySSizes Then
            MenuIndexDropDownList.Items.Add(FormName(ReviewalFormIndex.MySSizes))
        ElseIf userSelection = PgmOption.ValidatePosteriorApproximation Then
            MenuIndexDropDownList.Items.Add(FormName(ReviewalFormIndex.MCMCSettings))
            MenuIndexDropDownList.Items.Add(FormName(ReviewalFormIndex.PosteriorApproxValidationSettings))
        End If
    End Sub


    Private Sub SelectAppropriateBetaPriorPanels()
        ' Fills MyPanel slots 0 (analysis) and 2 (design). Linear models always get the plain
        ' prior panels; a logistic model gets the interval panel when that prior was defined
        ' through intervals.
        If Problem.Linear Or Not Problem.AnalysisPrior.LogisticBetaPriorDefinedThroughInterval Then
            MyPanel(0) = panelAnalysisBetaPriors
        Else
            MyPanel(0) = panelAnalysisBetaPriorsThroughIntervals
        End If
        If Problem.Linear Or Not Problem.DesignPrior.LogisticBetaPriorDefinedThroughInterval Then
            MyPanel(2) = panelDesignBetaPriors
        Else
            MyPanel(2) = panelDesignBetaPriorsThroughIntervals
        End If

    End Sub

    Private Sub btnChangeCenteringValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeCenteringValues.Click
        ' Asks the caller to reopen the entry of the X centering values.
        ChangeParm = ChangeRegParm.XMeans
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
