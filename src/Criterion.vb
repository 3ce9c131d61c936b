' Dialog where the user picks a sample-size criterion, the HPD length and coverage, and the
' regression parameter or weighted combination of parameters to monitor, then writes the checked
' choices into the shared Problem object. On first load it fills the parameter lists from
' Problem.XVar and either restores earlier values from Problem or applies 0.95 defaults. Criterion
' radio buttons set criterion, CovgIsFixed and Stat, and then call ReDisplay to relabel which HPD
' quantity is fixed. Selecting a term in lbVarsList loads its weight into tbLinearCombinationWt,
' and editing that box stores the weight, rewrites the list entry and rebuilds the shown
' expression. Two Boolean flags mute each of these handlers while the other changes its control,
' and Compute_Click checks the entries, reports the first failure or copies everything into
' Problem.
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class Criterion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by Compute_Click when ForbiddenDecimalCharacter rejects an entry, and passed to
    ''' PopUpErrorMsg so the message can reflect that case.
    ''' </summary>
    Public AnyCommaInNumericEntry As Boolean
    Public FixedCovg As String = 0.95
    Public FixedLen As String = String.Empty
    ''' <summary>
    ''' Stays empty until a criterion radio button is checked; Compute_Click refuses to proceed
    ''' while it is empty.
    ''' </summary>
    Public criterion As String = String.Empty
    Public maxl As Integer = 100
    ''' <summary>
    ''' Guards the one-time filling of the lists in Criterion_Load, so showing the form again does
    ''' not add every parameter a second time.
    ''' </summary>
    Public FirstLoad As Boolean = True
    Public SelectedParm2Monitor As Boolean = False
    ''' <summary>
    ''' One weight per X variable, sized in Criterion_Load; a zero weight leaves that term out of
    ''' the combination.
    ''' </summary>
    Public ThetaWeight() As Double
    ''' <summary>
    ''' While False, tbLinearCombinationWt_TextChanged ignores text changes, so loading a stored
    ''' weight into the box does not rewrite the list.
    ''' </summary>
    Public MonitoringLinearCombinationWtTextChange As Boolean = True
    ''' <summary>
    ''' While False, lbVarsList_SelectedIndexChanged does nothing, so rebuilding list entries does
    ''' not commit or reload weights.
    ''' </summary>
    Public MonitoringLinearCombinationSelectedTerm As Boolean = True
    ''' <summary>
    ''' Index of the term whose weight the text box last showed; -1 before any selection, so the
    ''' first selection has nothing to save.
    ''' </summary>
    Public ThetaWeightsLastSelectedIndex As Integer = -1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' With coverage fixed, the length label names the statistic, e.g. "HPD average", and the
    ''' coverage label reads "HPD fixed"; otherwise the two are swapped. The gamma controls show
    ''' only for MWOC.
    ''' </summary>
    Private Sub ReDisplay()
        If CovgIsFixed Then
            lbllen1.Text = "HPD " + Stat
            lblcovg1.Text = "HPD fixed"
        Else
            lbllen1.Text = "HPD fixed"
            lblcovg1.Text = "HPD " + Stat
        End If
        lbllen00.Visible = Problem.UsingMODWOC
        lbllen01.Visible = Problem.UsingMODWOC
        lblgamma1.Visible = Problem.UsingMODWOC
        lblgamma20.Visible = Problem.UsingMODWOC
        lblgamma21.Visible = Problem.UsingMODWOC
        hpdgamma.Visible = Problem.UsingMODWOC
    End Sub

    ''' <summary>
    ''' Each criterion handler acts only when its button becomes checked, ignoring the uncheck event
    ''' of the button being left. ALC fixes coverage and uses the average.
    ''' </summary>
    Private Sub ALC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ALC.CheckedChanged
        If ALC.Checked Then
            criterion = "ALC"
            CovgIsFixed = True
            Stat = "average"
            ReDisplay()
        End If
    End Sub


    ''' <summary>
    ''' ACC fixes the length instead (CovgIsFixed False) and uses the average.
    ''' </summary>
    Private Sub ACC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ACC.CheckedChanged
        If ACC.Checked Then
            criterion = "ACC"
            CovgIsFixed = False
            Stat = "average"
            ReDisplay()
        End If
    End Sub

    ''' <summary>
    ''' Problem.UsingMODWOC follows this button both ways, so leaving MWOC clears it; Stat is empty,
    ''' so the label reads just "HPD ".
    ''' </summary>
    Private Sub MWOC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MWOC.CheckedChanged
        Problem.UsingMODWOC = MWOC.Checked
        If MWOC.Checked Then
            criterion = "MWOC"
            CovgIsFixed = True
            Stat = String.Empty
            ReDisplay()
        End If
    End Sub

    ''' <summary>
    ''' Shows gamma as a percentage cut to four characters: 0.5 gives "50", and 0.12345 gives
    ''' "12.3". Empty or non-numeric text shows "0".
    ''' </summary>
    Private Sub hpdgamma_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hpdgamma.TextChanged
        Dim g As Double
        If hpdgamma.TextLength > 0 And IsNumeric(hpdgamma.Text) Then
            g = CDbl(hpdgamma.Text)
        Else
            g = 0
        End If
        lbllen00.Text = RTrim(Mid(CStr(100 * g), 1, 4))
    End Sub

    Private Sub Criterion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ii As Integer
        Dim vname(1) As String
        If FirstLoad Then
            FirstLoad = False
            ' A linear combination needs at least two parameters, so the option is hidden for a
            ' single X variable.
            cbMonitorLinearCombination.Visible = (Problem.nXVars > 1)
            panelLinearCombination.BringToFront()

            ReDim ThetaWeight(Problem.nXVars - 1)

            ' For a non-linear problem each entry is wrapped in "exp(" and ")".
            If Problem.Linear Then
                vname(0) = String.Empty : vname(1) = String.Empty
            Else
                vname(0) = "exp(" : vname(1) = ")"
            End If

            For ii = 0 To Problem.nXVars - 1
                cbMonitoredParm.Items.Add(vname(0) & "b(" & Problem.XVar(ii).name & ")" & vname(1))
            Next
            ' The combo box always starts on the first parameter; a stored choice replaces this
            ' below.
            cbMonitoredParm.SelectedIndex = 0

            If RevisitingProblem Then
                hpdlen.Text = Problem.hpdlen
                hpdcovg.Text = Problem.hpdcovg

                ' Substring matching lets a stored value that carries the "MBL" prefix, such as
                ' "MBLALC", still select the ALC button. Checking a button runs its handler, which
                ' sets criterion, CovgIsFixed and Stat.
                If System.Text.RegularExpressions.Regex.IsMatch(Problem.Criterion, "MWOC") Then
                    MWOC.Checked = True
                    hpdgamma.Text = Problem.Outquantile
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(Problem.Criterion, "ACC") Then
                    ACC.Checked = True
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(Problem.Criterion, "ALC") Then
                    ALC.Checked = True
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(Problem.Criterion, "MCC") Then
                    MCC.Checked = True
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(Problem.Criterion, "MLC") Then
                    MLC.Checked = True
                End If

                For i As Integer = 1 To Problem.nXVars
                    ThetaWeight(i - 1) = Problem.ThetaWeight(i - 1)
                Next
                ' A negative MonitoredParm means a linear combination was monitored. Checking the
                ' box in that case fires its handler, which shows the weights panel.
                If Problem.MonitoredParm >= 0 Then
                    cbMonitoredParm.SelectedIndex = Problem.MonitoredParm
                End If
                cbMonitorLinearCombination.Checked = (Problem.MonitoredParm < 0)
            Else
                ' A new problem gets 0.95 coverage and gamma and all weights zero; hpdlen keeps
                ' its designer text.
                hpdcovg.Text = CStr(0.95)
                hpdgamma.Text = CStr(0.95)
                For i As Integer = 1 To Problem.nXVars
                    ThetaWeight(i - 1) = 0
                Next
            End If
            If Problem.nXVars > 1 Then
                For i As Integer = 1 To Problem.nXVars
                    ' Each entry is the text ThetaWeightText builds from the weight and its index.
                    lbVarsList.Items.Add(ThetaWeightText(CStr(ThetaWeight(i - 1)), i - 1))
                Next
                ' Selecting the first term runs lbVarsList_SelectedIndexChanged, which loads its
                ' weight into the text box.
                lbVarsList.SetSelected(0, True)

            End If
        End If

        ' Runs on every load, outside the FirstLoad guard.
        If ReviewingParms Then
            Compute.Text = "Back to problem description reviewal >>"
        End If
    End Sub

    ''' <summary>
    ''' Each check below runs only while ErrorFree is still True, so the message shown belongs to
    ''' the first failing entry.
    ''' </summary>
    Private Sub Compute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Compute.Click
        Dim ErrorFree As Boolean = True, value As Double, msg As String = String.Empty
        Dim NonNullWt, MonitoredParm As Integer

        AnyCommaInNumericEntry = False
        If criterion.Length = 0 Then
            msg = "Please select a sample size criterion."
            ErrorFree = False
        End If
        If ErrorFree And MWOC.Checked Then
            If IsNumeric(hpdgamma.Text) Then
                If ForbiddenDecimalCharacter(hpdgamma.Text, "") Then
                    AnyCommaInNumericEntry = True
                    ErrorFree = False
                Else
                    value = CDbl(hpdgamma.Text)
                    ' Gamma must lie strictly between 0 and 1, so 1 itself is refused.
                    If value <= 0 Or value >= 1 Then
                        ErrorFree = False
                    End If
                    msg = "MWOC coverage (1-gamma) must be between 0 and 1."
                End If
            Else
                ErrorFree = False
                msg = "MWOC coverage (1-gamma) must be numeric."
            End If
        End If

        If ErrorFree Then
            If IsNumeric(hpdlen.Text) Then
                If ForbiddenDecimalCharacter(hpdlen.Text, "") Then
                    AnyCommaInNumericEntry = True
                    ErrorFree = False
                Else
                    value = CDbl(hpdlen.Text)
                    ' The length only has to be positive; no upper bound is applied.
                    If value <= 0 Then
                        ErrorFree = False
                    End If
                End If
                msg = lbllen1.Text & " length must be positive."
            Else
                ErrorFree = False
                msg = lbllen1.Text & " length must be numeric."
            End If
        End If

        If ErrorFree And MWOC.Checked Then
            If hpdgamma.TextLength > 0 And IsNumeric(hpdgamma.Text) Then
                If ForbiddenDecimalCharacter(hpdgamma.Text, "") Then
                    AnyCommaInNumericEntry = True
                    ErrorFree = False
                Else
                    value = CDbl(hpdgamma.Text)
                    If value <= 0 Or value >= 1 Then
                        ErrorFree = False
                    End If
                End If
            Else
                ErrorFree = False
            End If
            If Not ErrorFree Then
                msg = "MWOC coverage (1-gamma) must be between 0 and 1."
            End If
        End If

        If ErrorFree Then
            If hpdcovg.TextLength > 0 And IsNumeric(hpdcovg.Text) Then
                If ForbiddenDecimalCharacter(hpdcovg.Text, "") Then
                    AnyCommaInNumericEntry = True
                    ErrorFree = False
                Else
                    value = CDbl(hpdcovg.Text)
                    ' Coverage is also strictly inside (0, 1); for example 0.95 passes and 1
                    ' fails.
                    If value <= 0 Or value >= 1 Then
                        ErrorFree = False
                    End If
                End If
            Else
                ErrorFree = False
            End If
            If Not ErrorFree Then
                msg = lblcovg1.Text & " coverage must be between 0 and 1."
            End If
        End If

        'Weighted average of Regression parameters contrast to monitor
        If cbMonitorLinearCombination.Checked Then
            NonNullWt = 0
            For i As Integer = 0 To Problem.nXVars - 1
                ' Counts the non-zero weights; at least one is required before a combination can
                ' be monitored.
                If ThetaWeight(i) <> 0.0 Then
                    NonNullWt += 1
                End If
            Next
            If ErrorFree And NonNullWt < 1 Then
                ErrorFree = False
                msg = "You must specify at least one non null weight in the regression parameters linear combination."
            Else
                MonitoredParm = -1
            End If
        Else
            ' Otherwise the index of the single parameter chosen in the combo box is stored.
            MonitoredParm = cbMonitoredParm.SelectedIndex
        End If

        If ErrorFree Then
            Problem.UsingMODWOC = MWOC.Checked
            Problem.MBL = MBL.Checked
            Problem.MonitoredParm = MonitoredParm

            ' Weights and the shown expression are copied only when a combination is monitored; a
            ' single-parameter choice leaves Problem's weights as they were.
            If MonitoredParm < 0 Then
                For ContrastCnt As Integer = 0 To (Problem.nXVars - 1)
                    Problem.ThetaWeight(ContrastCnt) = ThetaWeight(ContrastCnt)
                Next
                Problem.ThetaExpression = lblThetaExpression.Text
            End If

            ' The MBL option is stored as a prefix, e.g. MBL checked with ALC gives "MBLALC",
            ' which Criterion_Load later matches by substring.
            Problem.Criterion = IIf(MBL.Checked, "MBL", String.Empty) & criterion
            ' Passing through CDbl stores the number in its normal form, e.g. "2.50" becomes
            ' "2.5".
            Problem.hpdlen = CStr(CDbl(hpdlen.Text))
            Problem.hpdcovg = CStr(CDbl(hpdcovg.Text))
            If Problem.UsingMODWOC Then
                Problem.Outquantile = CStr(CDbl(hpdgamma.Text))
            Else : Problem.Outquantile = CStr(-1)
            End If
            ' Setting DialogResult closes the form when it is shown modally.
            DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            PopUpErrorMsg(AnyCommaInNumericEntry, msg, "Invalid entry", False)
        End If
    End Sub

    Private Sub ViewInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInstructions.Click
        OpenDocument(InstructionsManual)
    End Sub

    ''' <summary>
    ''' MCC fixes the length and uses the median.
    ''' </summary>
    Private Sub MCC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MCC.CheckedChanged
        If MCC.Checked Then
            criterion = "MCC"
            CovgIsFixed = False
            Stat = "median"
            ReDisplay()
        End If
    End Sub

    ''' <summary>
    ''' MLC fixes coverage and uses the median.
    ''' </summary>
    Private Sub MLC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MLC.CheckedChanged
        If MLC.Checked Then
            criterion = "MLC"
            CovgIsFixed = True
            Stat = "median"
            ReDisplay()
        End If
    End Sub

    Private Sub lblMBLACC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMBLACC.Click

    End Sub

    ''' <summary>
    ''' Shows or hides the MBL label beside each criterion together.
    ''' </summary>
    Private Sub MBL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MBL.CheckedChanged
        lblMBLALC.Visible = MBL.Checked
        lblMBLACC.Visible = MBL.Checked
        lblMBLMLC.Visible = MBL.Checked
        lblMBLMCC.Visible = MBL.Checked
        lblMBLMWOC.Visible = MBL.Checked
    End Sub

    Private Sub cbMonitorLinearCombination_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMonitorLinearCombination.CheckedChanged
        panelLinearCombination.Visible = cbMonitorLinearCombination.Checked
    End Sub

    ''' <summary>
    ''' When the selection moves, a numeric entry in the text box is saved as the weight of the term
    ''' it belonged to. Non-numeric text, such as the "??" placeholder, is dropped and the old entry
    ''' is rebuilt from the stored weight.
    ''' </summary>
    Private Sub lbVarsList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbVarsList.SelectedIndexChanged
        If MonitoringLinearCombinationSelectedTerm Then
            Dim ix As Integer
            If ThetaWeightsLastSelectedIndex >= 0 Then
                If IsNumeric(tbLinearCombinationWt.Text) Then
                    ThetaWeight(ThetaWeightsLastSelectedIndex) = CDbl(tbLinearCombinationWt.Text)
                Else
                    Dim word As String = ThetaWeightText(CStr(ThetaWeight(ThetaWeightsLastSelectedIndex)), ThetaWeightsLastSelectedIndex)
                    ' RemoveAt and Insert move the selection and raise this handler again, so it is
                    ' muted while the entry is rebuilt and the new term is selected again after.
                    ix = lbVarsList.SelectedIndex
                    MonitoringLinearCombinationSelectedTerm = False
                    lbVarsList.Items.RemoveAt(ThetaWeightsLastSelectedIndex)
                    lbVarsList.Items.Insert(ThetaWeightsLastSelectedIndex, word)
                    lbVarsList.SetSelected(ix, True)
                    MonitoringLinearCombinationSelectedTerm = True
                End If
            End If

            ix = lbVarsList.SelectedIndex
            ' The text-change handler is muted so loading the new term's weight does not rewrite
            ' its list entry.
            MonitoringLinearCombinationWtTextChange = False
            tbLinearCombinationWt.Text = CStr(ThetaWeight(ix))
            MonitoringLinearCombinationWtTextChange = True
            lblLinearCombinationTerm.Text = "b(" & Problem.XVar(ix).name & ")"
            ThetaWeightsLastSelectedIndex = ix
        End If
    End Sub

    ''' <summary>
    ''' A non-numeric entry shows "??" in the list and leaves the stored weight unchanged; a numeric
    ''' one is stored, and the text put back in the list is its normal form.
    ''' </summary>
    Private Sub tbLinearCombinationWt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLinearCombinationWt.TextChanged

        Dim w As String, w2 As String, wstring As String, i As Integer, k As Integer
        w = tbLinearCombinationWt.Text
        i = lbVarsList.SelectedIndex

        If MonitoringLinearCombinationWtTextChange Then
            If Not IsNumeric(w) Then
                w = "??"
            Else
                ThetaWeight(i) = CDbl(w)
                w = CStr(ThetaWeight(i))
            End If

            'Main display handling : changing a term of the parameter of interest (linear combination of b()'s)
            '                     updating the list containing all of potential terms availability (checked or unchecked)
            '                     updating the parameter of interest display
            w2 = ThetaWeightText(w, i)

            ' Without muting, SetSelected would run the selection handler, which would overwrite
            ' the text being typed with the stored weight.
            MonitoringLinearCombinationSelectedTerm = False
            lbVarsList.SetSelected(i, False)
            lbVarsList.Items.RemoveAt(i)
            If i > lbVarsList.Items.Count Then
                lbVarsList.Items.Add(w2)
            Else : lbVarsList.Items.Insert(i, w2)
            End If
            lbVarsList.SetSelected(i, True)
            MonitoringLinearCombinationSelectedTerm = True

            wstring = String.Empty
            ' Builds the expression from every non-zero weight: 1 gives "b(x)", -1 gives "-b(x)",
            ' and other values give "w*b(x)", joined with " + ".
            For k = 0 To Problem.nXVars - 1
                If k = i Then
                    If IsNumeric(w) Then
                        w2 = CStr(CDbl(w))
                    Else : w2 = CStr(ThetaWeight(k))
                    End If
                Else
                    w2 = CStr(ThetaWeight(k))
                End If
                If CDbl(w2) <> 0 Then
                    If wstring.Length > 0 Then
                        wstring += " + "
                    End If

                    If CDbl(w2) = 1 Then
                        wstring += "b(" & Problem.XVar(k).name & ")"
                    ElseIf CDbl(w2) = -1 Then
                        wstring += "-b(" & Problem.XVar(k).name & ")"
                    Else : wstring += w2 & "*b(" & Problem.XVar(k).name & ")"
                    End If
                End If
            Next k

            If wstring.Length > 0 Then
                ' Turns "+ -" into "- ": weights 1, -2, 0 on x1, x2, x3 first give "b(x1) +
                ' -2*b(x2)", then "b(x1) - 2*b(x2)".
                wstring = System.Text.RegularExpressions.Regex.Replace(wstring, "\+ \-", "- ")
                lblThetaExpression.Text = wstring
            Else
                ' All weights zero leave the expression blank, which Compute_Click also rejects.
                lblThetaExpression.Text = String.Empty
            End If
        End If
    End Sub

    Private Sub panelLinearCombination_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panelLinearCombination.Paint

    End Sub
End Class
