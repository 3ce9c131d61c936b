' Collects the settings of an HPD-interval sample-size problem in a dialog and writes them to the
' shared Problem object. The user either fixes the coverage and picks an average, median or
' worst-case criterion on length, or fixes the length and picks the same criteria on coverage.
' DefineFixedParm keeps one remembered value per mode behind the single Target box. Load fills the
' controls from defaults or, when revisiting, from Problem, and Ok_Click validates every entry
' before writing anything back. The monitored quantity is either one regression parameter or a
' weighted combination held in ThetaWeight, edited through a list box and a text box whose
' handlers mute each other with two Boolean flags.
Imports System.Text.RegularExpressions

Public Class MySampleSizes

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Lives as long as the form instance, so the fraction-versus-percentage warning in Ok_Click
    ''' blocks only the first such click.
    ''' </summary>
    Public PcntWarned As Boolean = False
    ''' <summary>
    ''' Remembered Target text for the fixed-coverage mode; DefineFixedParm saves into it on leaving
    ''' that mode and restores it on returning.
    ''' </summary>
    Public FixedCovg As String = 0.95 'initialization for safety
    ''' <summary>
    ''' Remembered Target text for the fixed-length mode; it starts empty, so the box is blank the
    ''' first time the user switches to a fixed length.
    ''' </summary>
    Public FixedLen As String = String.Empty
    ''' <summary>
    ''' True until the first Load finishes; while it is true DefineFixedParm does not overwrite the
    ''' remembered values from Target, and a later Load keeps the user's state.
    ''' </summary>
    Public FirstLoad As Boolean = True


    ''' <summary>
    ''' Checks run in order and each one only while allOk is still true, so the first failure
    ''' decides the message; Problem is changed only when every check passes.
    ''' </summary>
    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok.Click
        Dim allOk As Boolean = True, value As Double, numerical_entry As String
        Dim InfOutQtile As Boolean
        Dim DisplayForbiddenCommaMsg As Boolean = False
        Dim ErrMsg As String = String.Empty

        'Getting infomation by GUI

        ' do the HPD coverage/coverage retrieved from GUI satisfy numeric value requirements ?
        InfOutQtile = WorstLen.Checked Or WorstCovg.Checked
        If IsNumeric(Target.Text) Then
            If ForbiddenDecimalCharacter(Target.Text, "") Then
                DisplayForbiddenCommaMsg = True
                allOk = False
            Else
                value = CDbl(Target.Text)
                ' A fixed coverage must lie strictly inside (0, 1), for example 0.95; a fixed
                ' length need only be strictly positive.
                If CovgIsFixed Then
                    If value <= 0 Or value >= 1 Then
                        allOk = False
                        ErrMsg = "Fixed HPD coverage must be between 0 and 1."
                    End If
                ElseIf value <= 0 Then
                    allOk = False
                    ErrMsg = "Fixed HPD length must be positive."
                End If
            End If
        Else
            allOk = False
            ErrMsg = "Fixed HPD " & CStr(IIf(CovgIsFixed, "coverage", "length")) & " must be numeric."
        End If

        ' Only the percentage box of the checked worst-case option is read, and only after the
        ' Target value has passed.
        If allOk And InfOutQtile Then
            Dim WorstCaseQuantity As String
            If WorstCovg.Checked Then
                numerical_entry = WorstCovgGamma.Text
                WorstCaseQuantity = "coverage"
            Else
                numerical_entry = WorstLenGamma.Text
                WorstCaseQuantity = "length"
            End If
            If Not IsNumeric(numerical_entry) Then
                allOk = False
                ErrMsg = "Worst-" & WorstCaseQuantity & " percentage must be numeric."
            Else
                If ForbiddenDecimalCharacter(numerical_entry, "") Then
                    DisplayForbiddenCommaMsg = True
                    allOk = False
                Else
                    value = CDbl(numerical_entry)
                    If value <= 0 Or value >= 100 Then
                        allOk = False
                        ErrMsg = "Worst-" & WorstCaseQuantity & " percentage must lie between 0 and 100."
                    End If
                    ' A value such as 0.5 is rejected on the first click as a likely fraction;
                    ' PcntWarned then lets the same value through on the next click, giving
                    ' OutQuantile 0.005.
                    If allOk And (value <= 1 And Not PcntWarned) Then
                        allOk = False
                        PcntWarned = True
                        ErrMsg = "Worst-coverage portion must be expressed in terms of percentage, not in terms of a fraction." & _
                                  ControlChars.NewLine & _
                                  "Please make sure you really intend a value < 1% before clicking 'Next>>' again."
                    End If

                End If
            End If
        End If
        ' Holds the index of the chosen parameter in cbMonitoredParm, or -1 to mean the weighted
        ' combination.
        Dim MonitoredPrmOrder As Integer

        If allOk Then
            If Me.cbMonitorLinearCombination.Checked Then
                Dim c As Integer = 0
                ' Counts the non-zero weights; with every weight at zero the combination is empty
                ' and the entry is refused.
                For i As Integer = 0 To Problem.nXVars - 1
                    If ThetaWeight(i) <> 0 Then c += 1
                Next
                If c < 1 Then
                    allOk = False
                    ErrMsg = "You must specify at least one non null weight in the regression parameters linear combination."
                Else
                    MonitoredPrmOrder = -1
                End If
            Else
                MonitoredPrmOrder = cbMonitoredParm.SelectedIndex
            End If
        End If

        If allOk Then

            ' no error condition was met. It is safe to assign values associated with the entries
            ' to the corresponding properties of an instance of class HPDProblem

            If avglen.Checked Or avgcovg.Checked Then
                ' OutQuantile encodes the criterion: -1 for average, 0.5 for median, and the
                ' worst-case percentage over 100.
                Problem.OutQuantile = -1

            ElseIf medlen.Checked Or medcovg.Checked Then
                Problem.OutQuantile = 0.5
            ElseIf WorstCovg.Checked Or WorstLen.Checked Then
                'worst case one
                value = If(CovgIsFixed, CDbl(WorstLenGamma.Text), CDbl(WorstCovgGamma.Text))
                ' CovgIsFixed is true exactly when WorstLen is the checked worst-case option, so
                ' the box read here matches the one validated above; 95 gives 0.95.
                Problem.OutQuantile = value / 100
            End If
            Problem.Outcome = Outcome(Problem.OutQuantile)

            ' Only the quantity the user fixed is written; the other one is left for the later
            ' computation.
            If CovgIsFixed Then
                'on retain la couverture ; on retrouvera la longueur
                Problem.hpdcovg = CDbl(Target.Text)
            Else
                Problem.HPDLen = CDbl(Target.Text)
            End If

            Problem.MonitoredParm = MonitoredPrmOrder
            ' The weights and the displayed expression are copied only in combination mode, which
            ' the -1 marks.
            If MonitoredPrmOrder < 0 Then
                For i As Integer = 0 To Problem.nXVars - 1
                    Problem.ThetaWeight(i) = Me.ThetaWeight(i)
                Next
                Problem.ThetaExpression = Me.lblThetaExpression.Text
            End If

            Problem.MBL = Me.MBL.Checked

            ' Setting DialogResult to OK is what ends the dialog when it is shown modally; on
            ' error it stays open for correction.
            DialogResult = DialogResult.OK
        Else
            PopUpErrorMsg(DisplayForbiddenCommaMsg, ErrMsg, "Invalid entry", True)
        End If

    End Sub

    Public maxl As Integer = 100
    Public SlopeName(3) As RadioButton
    ''' <summary>
    ''' One weight per regression variable, sized in Load; index i matches lbVarsList item i and
    ''' Problem.XVar(i).
    ''' </summary>
    Public ThetaWeight() As Double
    Private Sub MySampleSizes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Everything below runs once per form instance, so a second showing keeps the user's
        ' earlier entries and list items are not added twice.
        If FirstLoad Then

            ReDim ThetaWeight(Problem.nXVars - 1) 'C'est assez long : 100*_VarIndexMax, or _VarIndexMax > 200
            Dim j As Integer
            For j = 0 To Problem.nXVars - 1
                Me.cbMonitoredParm.Items.Add("b(" & Problem.XVar(j).name & ")")
            Next
            ' Assumes at least one regression variable, since index 0 must exist in the list just
            ' filled.
            cbMonitoredParm.SelectedIndex = 0

            ' A combination only makes sense with two or more variables, so the checkbox and the
            ' weights list are used only then.
            cbMonitorLinearCombination.Visible = (Problem.nXVars > 1)

            If RevisitingProblem Then
                If Problem.MonitoredParm >= 0 Then
                    cbMonitoredParm.SelectedIndex = Problem.MonitoredParm
                End If

                ' A non-empty stored length means the length was the fixed quantity, so the
                ' coverage-criterion options are restored.
                If Problem.hpdlen.Length Then

                    ' default length-fixed direct coverage-target case
                    If Problem.OutQuantile <> "-1" Then
                        ' only possible cases are .5,  -1 (and implicitly >0 in fully generic code)
                        If Problem.OutQuantile = "0.5" Then
                            medcovg.Checked = True
                        ElseIf (Problem.OutQuantile > 0) Then
                            'worst-case one
                            WorstCovg.Checked = True
                            ' The stored quantile goes back to a percentage, for example 0.05
                            ' becomes 5.
                            WorstCovgGamma.Text = 100 * Problem.OutQuantile
                        End If
                    Else
                        avgcovg.Checked = True
                    End If  ' If Problem.OutQuantile <> "-1" Then
                    ' Assigned after checking the option, because checking it runs
                    ' DefineFixedParm, which would otherwise replace Target with a remembered
                    ' value.
                    Target.Text = Problem.hpdlen  ' not sure : hpdcovg is .9998, may produce some rouding error.

                Else
                    'ie coverage is fixed, and revisited problem is reviewal 

                    If Problem.OutQuantile <> "-1" Then
                        ' only 2 cases : .5,  -1 (and implicitly >0 in fully generic code)
                        If Problem.OutQuantile = "0.5" Then
                            medlen.Checked = True
                        ElseIf (Problem.OutQuantile > 0) Then
                            'worst-case one
                            WorstLen.Checked = True
                            WorstLenGamma.Text = 100 * Problem.OutQuantile
                        End If
                    Else
                        avglen.Checked = True
                    End If
                    Target.Text = Problem.hpdcovg

                End If


                ' Restores the saved weights so the list and the combination check below reflect
                ' the earlier problem.
                For j = 1 To Problem.nXVars
                    Me.ThetaWeight(j - 1) = Problem.ThetaWeight(j - 1)
                Next
                ' A negative MonitoredParm is the marker Ok_Click writes for combination mode.
                cbMonitorLinearCombination.Checked = Problem.MonitoredParm < 0


            Else 'If RevisitingProblem Then
                'defining first default problem: fixed coverage, average length, theta=b
                FixedCovg = 0.95
                ' Set directly, because no option's CheckedChanged runs here to derive it.
                CovgIsFixed = True
                Target.Text = FixedCovg
                WorstCovgGamma.Text = 95
                WorstLenGamma.Text = 95

                Dim i As Integer
                For i = 1 To Problem.nXVars
                    'reset of starting values
                    ThetaWeight(i - 1) = 0
                Next
            End If 'If RevisitingProblem Then

            ' appropriate values of Target.text etc computed

            If Problem.nXVars > 1 Then
                For i As Integer = 1 To Problem.nXVars
                    Me.lbVarsList.Items.Add(ThetaWeightText(ThetaWeight(i - 1), i - 1))
                Next
                ' Selecting the first item runs lbVarsList_SelectedIndexChanged, which loads its
                ' weight into the text box and starts tracking the last selected index.
                Me.lbVarsList.SetSelected(0, True)
            End If

            ' From now on DefineFixedParm saves the Target text before switching modes.
            FirstLoad = False

        End If 'If FirstLoad

        ' Runs on every load, outside the first-load block, so the caption follows the current
        ' ReviewingParms state.
        If ReviewingParms Then Me.Ok.Text = "Back to problem reviewal >>"

    End Sub

    ''' <summary>
    ''' Radio buttons raise CheckedChanged for both the button losing and the one gaining the check;
    ''' testing Checked makes DefineFixedParm run once per switch.
    ''' </summary>
    Private Sub avglen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles avglen.CheckedChanged
        If avglen.Checked Then DefineFixedParm()
    End Sub

    Private Sub avgcovg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles avgcovg.CheckedChanged
        If avgcovg.Checked Then DefineFixedParm()
    End Sub

    Private Sub mwocfcovg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WorstLen.CheckedChanged
        If WorstLen.Checked Then DefineFixedParm()
        ' The percentage box is usable only while its worst-case option is chosen, so it is
        ' updated on both check and uncheck.
        WorstLenGamma.Enabled = WorstLen.Checked
    End Sub

    Private Sub mwocflen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WorstCovg.CheckedChanged
        If WorstCovg.Checked Then DefineFixedParm()
        WorstCovgGamma.Enabled = WorstCovg.Checked
    End Sub

    Private Sub medlen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles medlen.CheckedChanged
        If medlen.Checked Then
            DefineFixedParm()
        End If
    End Sub

    Private Sub medcovg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles medcovg.CheckedChanged
        If medcovg.Checked Then
            DefineFixedParm()
        End If
    End Sub

    ''' <summary>
    ''' Example: with coverage fixed and 0.9 typed, choosing avgcovg stores 0.9 in FixedCovg, clears
    ''' CovgIsFixed and shows FixedLen; moving between two options of the same mode saves and
    ''' restores the same value, leaving Target unchanged.
    ''' </summary>
    Private Sub DefineFixedParm()

        ' CovgIsFixed still describes the mode being left, so the current text is saved under that
        ' mode before it is recomputed.
        If Not FirstLoad Then
            If CovgIsFixed Then
                FixedCovg = Target.Text
            Else
                FixedLen = Target.Text
            End If
        End If


        ' The fixed-coverage options are the three length criteria; any other checked option means
        ' the length is fixed.
        CovgIsFixed = avglen.Checked Or medlen.Checked Or WorstLen.Checked

        ' The label is updated with the box so the sentence names the fixed quantity.
        Target.Text = IIf(CovgIsFixed, FixedCovg, FixedLen)
        Me.sentence.Text = "of HPD intervals of fixed " & IIf(CovgIsFixed, "coverage", "length") & " ="

    End Sub



    Private Sub ViewInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInstructions.Click
        OpenDocument(InstructionsManual)
    End Sub

    ''' <summary>
    ''' Requires a numeric string, as CDbl fails otherwise; for example ".5" becomes "0.5" while
    ''' "0.5", "3" and "-.5" are returned unchanged.
    ''' </summary>
    Function WithLeadingZero(ByVal strnumber As String) As String

        Dim number As Double = CDbl(strnumber)

        If number < 1 And number >= 0 Then
            ' number in tex entry box is already in ]-1;1[ : nothing has to be done anymore
            If strnumber.Substring(0, 1) <> "0" Then
                Return "0" & strnumber
            Else : Return strnumber
            End If
        Else : Return strnumber
        End If


    End Function

    ''' <summary>
    ''' Shows either the weights panel or the single-parameter drop-down, never both.
    ''' </summary>
    Private Sub cbMonitorLinearCombination_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMonitorLinearCombination.CheckedChanged
        Me.panelLinearCombination.Visible = Me.cbMonitorLinearCombination.Checked
        Me.cbMonitoredParm.Visible = Not Me.cbMonitorLinearCombination.Checked
    End Sub

    ''' <summary>
    ''' Both flags are true by default and are lowered briefly while one handler changes the other
    ''' handler's control, so the change is not processed twice.
    ''' </summary>
    Public MonitoringLinearCombinationWtTextChange As Boolean = True
    Public MonitoringLinearCombinationSelectedTerm As Boolean = True
    ''' <summary>
    ''' Index whose weight the text box currently shows; -1 until the first selection, so nothing is
    ''' saved then.
    ''' </summary>
    Public ThetaWeightsLastSelectedIndex As Integer = -1

    ''' <summary>
    ''' On leaving an item, a numeric text-box value is committed to that item's weight; otherwise
    ''' the item's text, possibly "??", is rebuilt from the weight it last held.
    ''' </summary>
    Private Sub lbVarsList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbVarsList.SelectedIndexChanged
        If MonitoringLinearCombinationSelectedTerm Then

            If ThetaWeightsLastSelectedIndex >= 0 Then ' theoriquement, tjs verifie une fois le changement au debut effectue
                If IsNumeric(tbLinearCombinationWt.Text) Then
                    Me.ThetaWeight(ThetaWeightsLastSelectedIndex) = CDbl(tbLinearCombinationWt.Text)
                Else
                    ' si geek avec saisie : on rebalance a qque chose de valide, si geek le fait au cours de program, on s'en fout
                    Dim VarText As String = ThetaWeightText(Me.ThetaWeight(ThetaWeightsLastSelectedIndex), ThetaWeightsLastSelectedIndex)
                    ' Removing and reinserting replaces the displayed text while keeping the
                    ' item's position.
                    lbVarsList.Items.RemoveAt(ThetaWeightsLastSelectedIndex)
                    lbVarsList.Items.Insert(ThetaWeightsLastSelectedIndex, VarText)
                End If
            End If
            ' Prevents multiple time registry when, for eg, application the last click but one in the WtText changed handler
            Dim j As Integer = lbVarsList.SelectedIndex
            ' Muted so that loading the new weight does not run the text handler, which would
            ' rewrite the list item and move the selection again.
            MonitoringLinearCombinationWtTextChange = False
            Me.tbLinearCombinationWt.Text = CStr(Me.ThetaWeight(j))
            MonitoringLinearCombinationWtTextChange = True
            lblLinearCombinationTerm.Text = "b(" & Problem.XVar(j).name & ")"

            ' Recorded after loading, so the next selection change knows which weight the text box
            ' held.
            ThetaWeightsLastSelectedIndex = j
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke that gives a number updates the selected weight, its list item and the
    ''' expression; text that is not a number shows "??" in the list and keeps the previous weight.
    ''' </summary>
    Private Sub tbLinearCombinationWt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLinearCombinationWt.TextChanged
        Dim i As Integer
        Dim value As String = tbLinearCombinationWt.Text
        Dim valueWithSignIfNeeded As String
        i = Me.lbVarsList.SelectedIndex
        If MonitoringLinearCombinationWtTextChange Then
            If Not IsNumeric(value) Then
                ' weight cannot be set to zero, so here, a string wasn't valid for reason other than
                ' a user "geek input", but reasonable. such as an error message etc
                value = "??"
            Else
                'registery neeeded : not a user "geek input", but from changed SelectedIndex in lbVarList
                Me.ThetaWeight(i) = CDbl(value)
                ' Round-tripping normalises the display, for example "2.50" is shown as 2.5.
                value = CStr(ThetaWeight(i))
            End If
            valueWithSignIfNeeded = ThetaWeightText(value, i)

            ' Muted because deselecting and replacing the item fire SelectedIndexChanged, where a
            ' SelectedIndex of -1 would be used as an array index.
            MonitoringLinearCombinationSelectedTerm = False
            Me.lbVarsList.SetSelected(i, False) ' avoids duplicates
            Me.lbVarsList.Items.RemoveAt(i)
            If i > lbVarsList.Items.Count Then
                Me.lbVarsList.Items.Add(valueWithSignIfNeeded)
            Else
                Me.lbVarsList.Items.Insert(i, valueWithSignIfNeeded)
            End If
            Me.lbVarsList.SetSelected(i, True)
            MonitoringLinearCombinationSelectedTerm = True

            ' Recomputes theta expression text
            Dim LinCombText As String = String.Empty
            Dim j As Integer
            Dim x As String
            ' Zero weights are skipped, weights of 1 and -1 drop the factor, and others become
            ' "w*b(name)", joined by " + ".
            For j = 0 To Problem.nXVars - 1
                If j = i Then
                    If IsNumeric(value) Then x = CStr(CDbl(value)) Else x = CStr(ThetaWeight(j))
                Else : x = CStr(ThetaWeight(j))
                End If
                If CDbl(x) <> 0 Then
                    If LinCombText.Length > 0 Then LinCombText += " + "
                    If CDbl(x) = 1 Then
                        LinCombText += "b(" + Problem.XVar(j).name + ")"
                    ElseIf CDbl(x) = -1 Then
                        LinCombText += "-b(" + Problem.XVar(j).name + ")"
                    Else
                        LinCombText += x + "*b(" + Problem.XVar(j).name + ")"
                    End If
                End If
            Next
            If LinCombText.Length > 0 Then
                ' Turns "+ -" into "- ", for example weights 1, -1, 2.5 on x1, x2, x3 give "b(x1)
                ' - b(x2) + 2.5*b(x3)".
                LinCombText = System.Text.RegularExpressions.Regex.Replace(LinCombText, "\+ \-", "- ")
                Me.lblThetaExpression.Text = LinCombText
            Else
                ' An all-zero combination clears the label; Ok_Click then refuses it.
                Me.lblThetaExpression.Text = String.Empty
            End If

        End If
    End Sub


End Class
