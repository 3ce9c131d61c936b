''' <summary>
''' Dialog that lets the user mark each continuous X variable of the shared Problem as known exactly
''' or measured with error, and enter uniform error limits for each one measured with error. The
''' list box shows only the continuous variables, and ContVarIndex maps a list position to the
''' variable's index in Problem.XVar. ua and ub hold the limit texts by list position, while
''' VariableKnownExactly is indexed by variable. Limits are validated before the selection can move
''' to another variable and again on Ok. Ok copies the working arrays back into Problem and sets the
''' classical or Berkson choice. The flags MonitoringVariableChange and MonitoringABTextBoxesChange
''' are switched off around programmatic control changes so the event handlers do not react to them.
''' </summary>
Public Class MeasurementError

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Guards the setup in Load so reopening the same form instance keeps the user's pending edits
    ''' instead of rebuilding them from Problem.
    ''' </summary>
    Public FirstLoad As Boolean = True
    Public AnyCommaInNumericEntry As Boolean = False
    Public ua() As String
    Public ub() As String
    Public VariableKnownExactly() As Boolean
    Public SelectedVariableIndex As Integer

    ''' <summary>
    ''' Starts at -1 so the first selection made during Load skips limit validation in
    ''' VariablesList_SelectedIndexChanged.
    ''' </summary>
    Public PreviouslySelectedVariableIndex As Integer = -1
    Public ContVarIndex() As Integer
    Public MonitoringVariableChange As Boolean = True
    Public MonitoringABTextBoxesChange As Boolean = True
    Public Structure ValidatedStructure
        Public ok As Boolean
        Public msg As String
        Public msgtitle As String
    End Structure

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MeasurementError_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i, j As Integer
        Dim indx As Integer = 0

        If FirstLoad Then

            ' Sized for every X variable, but only the first indx entries are filled, one per
            ' continuous variable in list order.
            ReDim ContVarIndex(Problem.nXVars - 1)
            For i = 0 To Problem.nXVars - 1
                If Problem.XVar(i).IsCont Then
                    VariablesList.Items.Add(Problem.XVar(i).name)
                    ContVarIndex(indx) = i
                    indx = indx + 1
                End If
            Next

            ' ua and ub have one slot per list entry, so they line up with VariablesList positions
            ' and not with Problem.XVar indices.
            ReDim ua(indx - 1)
            ReDim ub(indx - 1)
            ReDim VariableKnownExactly(Problem.nXVars - 1)
            If RevisitingProblem Then
                j = 0
                Dim anyFlagged As Boolean = False
                ' j advances for every continuous variable, flagged or not, so ua(j) and ub(j)
                ' stay aligned with list position j. Unflagged slots are left unassigned.
                For i = 0 To Problem.nXVars - 1
                    VariableKnownExactly(i) = Not (Problem.XVar(i).WithMeasurementError)
                    If Problem.XVar(i).IsCont Then
                        If Not VariableKnownExactly(i) Then
                            ua(j) = Problem.XVar(i).LowerLimit
                            ub(j) = Problem.XVar(i).UpperLimit
                            anyFlagged = True
                        End If
                        j = j + 1
                    End If
                Next i
                ' Selecting the first entry raises SelectedIndexChanged, which sets the radio
                ' buttons and limit boxes for that variable.
                VariablesList.SetSelected(0, True)

                If anyFlagged Then
                    Me.gbME.Visible = True
                    If (Problem.xIsMultivNormal) Then
                        ' The stored classical setting is only honoured when the X variables are
                        ' multivariate normal. Otherwise Berkson is forced.
                        If (Problem.ClassicalME) Then Me.rbClassical.Checked = True Else Me.rbBerkson.Checked = True
                    Else
                        Me.rbBerkson.Checked = True
                    End If
                End If
            Else
                For j = 0 To Problem.nXVars - 1
                    VariableKnownExactly(j) = True
                Next

                For i = 0 To indx - 1
                    ua(i) = String.Empty
                    ub(i) = String.Empty
                Next

                VariablesList.SetSelected(0, True)
                If (Problem.xIsMultivNormal) Then
                    rbClassical.Checked = True
                Else
                    rbBerkson.Checked = True
                End If
            End If
            ' Without multivariate normal X the error-model choice stays locked on Berkson, as set
            ' above.
            If Not Problem.xIsMultivNormal Then gbME.Enabled = False

            FirstLoad = False
        End If

        If ReviewingParms Then Ok.Text = "Back to problem description reviewal >>"
    End Sub

    Private Sub rbuttnExactly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbWithMeasError.CheckedChanged, rbExactly.CheckedChanged
        ' Records the radio choice against the variable behind the selected list entry. The pair
        ' of radio buttons raises this handler twice per switch, once for each button.
        If VariablesList.SelectedIndex >= 0 Then
            Me.panelSigma.Visible = rbWithMeasError.Checked
            Dim i As Integer = ContVarIndex(VariablesList.SelectedIndex)
            VariableKnownExactly(i) = rbExactly.Checked
        End If
        If rbExactly.Checked Then
            Dim i As Integer
            Dim provisionalFlag As Boolean = False
            ' The error-model group stays visible while at least one variable, selected or not, is
            ' still flagged as measured with error.
            For i = 0 To Problem.nXVars - 1
                If Not VariableKnownExactly(i) Then
                    provisionalFlag = True
                    Exit For
                End If
            Next
            Me.gbME.Visible = provisionalFlag
        Else
            ' Restores the stored limits for the selected entry. The resulting TextChanged events
            ' write the same text back into ua and ub.
            Me.a.Text = ua(VariablesList.SelectedIndex)
            Me.b.Text = ub(VariablesList.SelectedIndex)
            Me.gbME.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Checks the limits in text boxes a and b for list entry index, in order: both non-empty, both
    ''' numeric, no forbidden decimal character, lower at least 0, lower not above upper. For
    ''' example, a = "2" and b = "1" passes the first four checks and fails with "Inconsistent
    ''' values"; a = "0" and b = "0" passes.
    ''' </summary>
    Private Function ValidatedLimits(ByVal index As Integer) As ValidatedStructure
        Dim result As ValidatedStructure
        Dim lims(1) As Double
        Dim nonDecimalPointFound As Boolean = False

        result.ok = True
        If (Me.a.Text.Trim.Length = 0) Or (Me.b.Text.Trim.Length = 0) Then
            result.msg = "Empty cell found in uniform distribution limits for measurement error."
            result.msgtitle = "Incomplete description"
            result.ok = False
        End If

        If result.ok Then
            If Not IsNumeric(Me.a.Text) Or Not IsNumeric(Me.b.Text) Then
                result.msg = "Uniform distribution limits for measurement error must be numeric."
                result.msgtitle = "Incorrect values"
                result.ok = False
            Else
                nonDecimalPointFound = ForbiddenDecimalCharacter(Me.a.Text, Me.b.Text)
                If Not nonDecimalPointFound Then
                    lims(0) = CDbl(Me.a.Text)
                    lims(1) = CDbl(Me.b.Text)
                    If lims(0) < 0 Then
                        result.msg = "Uniform distribution lower limit for measurement error must be non-negative."
                        result.msgtitle = "Incorrect values"
                        result.ok = False
                    ElseIf (lims(0) > lims(1)) Then
                        result.msg = "Uniform distribution upper limit for measurement error must be greater than (or equal to) its lower limit."
                        result.msgtitle = "Inconsistent values"
                        result.ok = False
                    End If
                Else
                    ' A forbidden decimal character fails with no message here; PopUpErrorMsg
                    ' receives nonDecimalPointFound to report it.
                    result.ok = False
                End If
            End If
        End If

        If result.ok Then
            ua(index) = Me.a.Text
            ub(index) = Me.b.Text
            Dim i As Integer = ContVarIndex(index)
            ' On success the variable is also marked as measured with error, since limits are
            ' validated only while that option is chosen.
            VariableKnownExactly(i) = False
        Else
            ' Moves the list back to the offending entry with selection monitoring off, so the
            ' change does not trigger another round of validation.
            If Not Me.VariablesList.SelectedIndex = index Then
                Me.MonitoringVariableChange = False
                Me.VariablesList.SelectedIndex = index
                Me.MonitoringVariableChange = True
            End If
            PopUpErrorMsg(nonDecimalPointFound, result.msg, "Invalid entry", result.msgtitle)
        End If

        Return result
    End Function

    Private Sub Ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ok.Click
        Dim result As ValidatedStructure

        ' Defaults to success so Ok proceeds without validation when the selected variable is
        ' known exactly or nothing is selected.
        result.ok = True
        If (VariablesList.SelectedIndex >= 0) And (rbWithMeasError.Checked) Then result = ValidatedLimits(VariablesList.SelectedIndex)

        If result.ok Then
            Dim i, j As Integer
            ' Clears the flag on every variable first, so non-continuous variables, which the loop
            ' below never touches, end up without measurement error.
            For i = 0 To Problem.nXVars - 1
                Problem.XVar(i).WithMeasurementError = False
            Next
            For i = 0 To Me.VariablesList.Items.Count - 1
                ' Maps list position i to its variable, reading the exactness flag by variable
                ' index and the limits by list position.
                j = ContVarIndex(i)
                Problem.XVar(j).WithMeasurementError = Not (VariableKnownExactly(j))
                Problem.XVar(j).LowerLimit = ua(i)
                Problem.XVar(j).UpperLimit = ub(i)
            Next
            Dim thereIsME As Boolean = AnyMeasurementError()
            Problem.ClassicalME = Me.rbClassical.Checked
            MyBase.DialogResult = DialogResult.OK
        Else
        End If

    End Sub

    Private Sub ViewInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInstructions.Click
        OpenDocument(InstructionsManual)
    End Sub

    Private Sub VariablesList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VariablesList.SelectedIndexChanged
        If MonitoringVariableChange Then
            Dim allowsListIndexChange As Boolean, selectedVarIndex, pointToVariableIndex As Integer

            If PreviouslySelectedVariableIndex >= 0 Then
                If rbExactly.Checked Then
                    allowsListIndexChange = True
                Else
                    ' Validates the entry being left; the radio buttons still describe it because
                    ' they are only updated further down.
                    Dim checkLimits As ValidatedStructure = Me.ValidatedLimits(Me.PreviouslySelectedVariableIndex)
                    allowsListIndexChange = checkLimits.ok
                    If checkLimits.ok Then
                        ' The list already points at the new entry, so clearing the boxes with
                        ' monitoring on would overwrite the new entry's stored limits.
                        Me.MonitoringABTextBoxesChange = False
                        Me.a.Text = String.Empty
                        Me.b.Text = String.Empty
                        Me.MonitoringABTextBoxesChange = True
                    End If
                End If
            Else
                allowsListIndexChange = True
            End If

            If allowsListIndexChange Then
                selectedVarIndex = Me.VariablesList.SelectedIndex
                pointToVariableIndex = Me.ContVarIndex(selectedVarIndex)

                If VariableKnownExactly(pointToVariableIndex) Then
                    rbExactly.Checked = True
                Else
                    rbWithMeasError.Checked = True
                    Me.a.Text = ua(selectedVarIndex)
                    Me.b.Text = ub(selectedVarIndex)
                End If
                Me.PreviouslySelectedVariableIndex = selectedVarIndex
            Else
                ' Puts the selection back on the entry that failed validation. Monitoring is off
                ' so this reversal is not itself validated.
                Me.MonitoringVariableChange = False
                Me.VariablesList.SelectedIndex = Me.PreviouslySelectedVariableIndex
                Me.MonitoringVariableChange = True
            End If
        End If
    End Sub

    Private Sub a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles a.TextChanged
        ' Keeps ua in step with typing for the selected entry. It is skipped while the boxes are
        ' cleared between selections.
        If MonitoringABTextBoxesChange Then ua(VariablesList.SelectedIndex) = a.Text
    End Sub

    Private Sub b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b.TextChanged
        If MonitoringABTextBoxesChange Then ub(VariablesList.SelectedIndex) = b.Text
    End Sub

End Class
