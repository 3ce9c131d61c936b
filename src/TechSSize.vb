' Runs a dialog that edits the sampling settings held in the shared Problem object. On its first
' Load it copies Problem's values into the text boxes and either hides or reflows group boxes,
' depending on the mode in userSelection. Compute_Click checks the fields in a fixed order and
' stops at the first one that fails. Only when every check passes does it write all values back to
' Problem and set DialogResult to OK. SeeMore and OkXSizeIncrement widen and narrow the form by
' the WidthIncrease that Load computes.
Option Strict On


Imports System.Text.RegularExpressions
Public Class TechSSize
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Guards the one-time setup in TechSSize_Load, so a later Load on the same instance does not
    ''' overwrite values the user has edited.
    ''' </summary>
    Public FirstLoad As Boolean = True
    ''' <summary>
    ''' Makes the hiding of SaveAsDefault on the feedingXColumnNames path happen at most once per
    ''' instance.
    ''' </summary>
    Public AlreadyHiddenSaveSettings As Boolean = False
    ''' <summary>
    ''' WidthIncrease is set in Load as EnlargedWidth minus the search-algorithm group box width; a
    ''' 400-pixel box gives 816 - 400 = 416.
    ''' </summary>
    Public WidthIncrease As Integer, EnlargedWidth As Integer = 816
    Private Sub Compute_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Compute.Click
        ' ValueInt only holds each parsed number for its range test. ForbiddenCharacter tells
        ' PopUpErrorMsg whether the failure came from a wrong decimal separator.
        Dim ValidForm As Boolean = True, ErrMsg As String = String.Empty, ValueInt As Integer, ForbiddenCharacter As Boolean
        '----------------------------------------------------------------------------
        '   Data validation
        '----------------------------------------------------------------------------
        If userSelection = PgmOption.SSizeDetermination Then
            ' The sample-size fields and the initial step are checked only in SSizeDetermination
            ' mode, where their group boxes are shown.
            If ValidForm Then
                If IsIntegerStr(n0.Text) Then
                    ' With ItalianStyle off, a comma is rejected here (for example "1,5"); with it
                    ' on, a dot is rejected.
                    If ForbiddenDecimalCharacter(n0.Text) Then
                        ForbiddenCharacter = True
                        ValidForm = False
                    Else
                        ValueInt = CInt(n0.Text)
                        If ValueInt <= 0 Then ValidForm = False
                    End If
                Else : ValidForm = False
                End If
                ' ErrMsg is set after every check, even a passing one. Later blocks are
                ' skipped once ValidForm is False, so the message left behind belongs to the
                ' first field that failed.
                ErrMsg = "Sample Size " & lbln0.Text & " must be a positive integer."
            End If
            If ValidForm Then
                If IsIntegerStr(maxss.Text) Then
                    If ForbiddenDecimalCharacter(maxss.Text) Then
                        ForbiddenCharacter = True
                        ValidForm = False
                    Else
                        ValueInt = CInt(maxss.Text)
                        If ValueInt <= 0 Then ValidForm = False
                    End If
                Else : ValidForm = False
                End If
                ErrMsg = "Sample Size " & lblmaxss.Text & " must be a positive integer."
            End If

            If ValidForm Then
                If IsIntegerStr(InitialStep.Text) Then
                    If ForbiddenDecimalCharacter(InitialStep.Text) Then
                        ForbiddenCharacter = True
                        ValidForm = False
                    Else
                        ' The text passes through CDbl before CInt, unlike n0 and maxss, which are
                        ' converted directly.
                        ValueInt = CInt(CDbl(InitialStep.Text))
                        If ValueInt <= 0 Then ValidForm = False
                    End If
                Else : ValidForm = False
                End If
                ErrMsg = lblInitialStep.Text & " must be a positive integer."
            End If
        End If
        If ValidForm Then
            If IsIntegerStr(gibbs.Text) Then
                If ForbiddenDecimalCharacter(gibbs.Text) Then
                    ForbiddenCharacter = True
                    ValidForm = False
                Else
                    ValueInt = CInt(CDbl(gibbs.Text))
                    If ValueInt <= 0 Then ValidForm = False
                End If
            Else : ValidForm = False
            End If
            ErrMsg = "MCMC " & lblgibbs.Text & " must be a positive integer."
        End If
        If ValidForm Then
            If IsIntegerStr(WBMemoryClear.Text) Then
                If ForbiddenDecimalCharacter(WBMemoryClear.Text) Then
                    ForbiddenCharacter = True
                    ValidForm = False
                Else
                    ValueInt = CInt(CDbl(WBMemoryClear.Text))
                    If ValueInt <= 0 Then ValidForm = False
                End If
            Else : ValidForm = False
            End If
            ErrMsg = lblWBMEMORYCLEAR.Text & " must be a positive integer."
        End If
        If ValidForm Then
            If IsIntegerStr(XSize.Text) Then
                If ForbiddenDecimalCharacter(XSize.Text) Then
                    ForbiddenCharacter = True
                    ValidForm = False
                Else
                    ValueInt = CInt(CDbl(XSize.Text))
                    ' Unlike the checks above, zero passes here; only negative values fail.
                    If ValueInt < 0 Then ValidForm = False
                End If
            Else : ValidForm = False
            End If
            ErrMsg = "MCMC " & lblxsize.Text & " must be a positive integer."
        End If
        If ValidForm Then
            If IsIntegerStr(BurnIn.Text) Then
                If ForbiddenDecimalCharacter(BurnIn.Text) Then
                    ForbiddenCharacter = True
                    ValidForm = False
                Else
                    ValueInt = CInt(CDbl(BurnIn.Text))
                    ' The lower bound is MinBurnIn, not 1, and the message below quotes it.
                    If ValueInt < MinBurnIn Then ValidForm = False
                End If
            Else : ValidForm = False
            End If
            ErrMsg = "MCMC " & lblBurnIn.Text & " must be a non-negative integer (at least " & CStr(MinBurnIn) & ")."
        End If
        If ValidForm Then
            If IsIntegerStr(NLower.Text) Then
                If ForbiddenDecimalCharacter(NLower.Text) Then
                    ForbiddenCharacter = True
                    ValidForm = False
                Else
                    ValueInt = CInt(NLower.Text)
                    ' NLower must parse as a non-negative integer, but it is stored in Problem as
                    ' its text.
                    If ValueInt < 0 Then ValidForm = False
                End If
            Else : ValidForm = False
            End If
            ErrMsg = "Lowest sample size to estimate must be a non-negative integer."
        End If

        If ValidForm Then
            '----------------------------------------------------------------------------
            '   Data thrashing
            '----------------------------------------------------------------------------
            If userSelection = PgmOption.SSizeDetermination Then Problem.BisectionalSearch = Bisectional.Checked
            ' Problem is written only after every check has passed, so a failed Compute leaves it
            ' unchanged.
            Problem.BurnIn = CInt(BurnIn.Text)
            Problem.Gibbs = CInt(gibbs.Text)
            Problem.InitialStep = CInt(InitialStep.Text)
            Problem.MaxSSize = CInt(maxss.Text)
            Problem.InitialSSize = CInt(n0.Text)
            Problem.SaveSettingsAsDefault = SaveAsDefault.Checked
            Problem.WBMemoryClear = CInt(WBMemoryClear.Text)
            Problem.XSize = CInt(XSize.Text)
            Problem.NLower = NLower.Text
            ' Setting DialogResult on a form shown modally closes it and returns OK to the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Else : PopUpErrorMsg(ForbiddenCharacter, ErrMsg, "Invalid entry", True)
        End If
    End Sub

    Private Sub TechSSize_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Diff(0) is the gap from the search-algorithm box to MCMCBox; Diff(1) is the gap from the
        ' second sample-size box to SaveAsDefault.
        Dim Diff(1) As Integer
        If FirstLoad Then
            FirstLoad = False
            ' This is measured before any control moves or resizes, so it reflects the designer
            ' layout.
            WidthIncrease = EnlargedWidth - grpboxSearchAlgorithm.Size.Width
            WBMemoryClear.Text = CStr(Problem.WBMemoryClear)
            SeeMore.Visible = (userSelection = PgmOption.SSizeDetermination)
            ' In MySSizes mode the two hidden boxes' space is removed. MCMCBox rises by Diff(0),
            ' and SaveAsDefault, panel height, Compute and the form all shrink by Diff(0)+Diff(1).
            ' With MCMCBox at Y 200, the search box at Y 20, SaveAsDefault at Y 400 and the second
            ' box at Y 350, the gaps are 180 and 50, so SaveAsDefault moves to Y 170.
            If userSelection = PgmOption.MySSizes Then
                grpboxSearchAlgorithm.Visible = False
                grpboxSSize01.Visible = False
                Diff(0) = MCMCBox.Location.Y - grpboxSearchAlgorithm.Location.Y
                Diff(1) = SaveAsDefault.Location.Y - grpboxSSize01.Location.Y
                MCMCBox.Location = New Point(MCMCBox.Location.X, MCMCBox.Location.Y - Diff(0))
                SaveAsDefault.Location = New Point(SaveAsDefault.Location.X, SaveAsDefault.Location.Y - Diff(0) - Diff(1))
                panel.Size = New Size(panel.Size.Width, panel.Size.Height - Diff(0) - Diff(1))
                Compute.Location = New Point(Compute.Location.X, Compute.Location.Y - Diff(0) - Diff(1))
                Me.Size = New Size(Me.Size.Width, Me.Size.Height - Diff(0) - Diff(1))
            ElseIf userSelection = PgmOption.ValidatePosteriorApproximation Then
                grpboxSearchAlgorithm.Visible = False
                grpboxSSize01.Visible = False
                SaveAsDefault.Visible = False
                lblxsize.Visible = False
                XSize.Visible = False
            End If
            '----------------------------------------------------------------------------
            '   Load information saved in the "Problem" data object.
            '----------------------------------------------------------------------------
            BurnIn.Text = CStr(Problem.BurnIn)
            ' Each Text assignment raises TextChanged, and ModelBased_CheckedChanged may then make
            ' SaveAsDefault visible again.
            gibbs.Text = CStr(Problem.Gibbs)
            InitialStep.Text = CStr(Problem.InitialStep)
            maxss.Text = CStr(Problem.MaxSSize)
            n0.Text = CStr(Problem.InitialSSize)
            XSize.Text = CStr(Problem.XSize)
            NLower.Text = Problem.NLower
            If userSelection = PgmOption.SSizeDetermination Then
                ' The two radio buttons are set as opposites so exactly one reflects
                ' BisectionalSearch.
                ModelBased.Checked = Not (Problem.BisectionalSearch)
                Bisectional.Checked = Problem.BisectionalSearch
            End If
        End If

        ' This runs after the fields are filled, so the TextChanged events raised by that filling
        ' cannot re-show the checkbox afterwards.
        If Todo = Action.feedingXColumnNames And Problem.SaveSettingsAsDefault And Not AlreadyHiddenSaveSettings Then
            SaveAsDefault.Visible = False
            AlreadyHiddenSaveSettings = True
        End If
        ' Only the button caption changes; Compute_Click behaves the same.
        If ReviewingParms Then Me.Compute.Text = "Back to problem description reviewal >>"
    End Sub

    Private Sub ViewInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInstructions.Click
        ' OpenDocument opens the file in the desktop's program for its type.
        OpenDocument(InstructionsManual)
    End Sub

    Private Sub SeeMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeeMore.Click
        ' Widens the panel and MCMCBox by the same amount as the form, so the extra space shows up
        ' inside the MCMC box.
        panel.Size = New Drawing.Size(panel.Width + WidthIncrease, panel.Height)
        MCMCBox.Size = New Drawing.Size(MCMCBox.Width + WidthIncrease, MCMCBox.Height)
        SeeMore.Visible = False
        Me.Size = New Drawing.Size(Me.Width + WidthIncrease, Me.Height)
    End Sub

    Private Sub OkXSizeIncrement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkXSizeIncrement.Click
        ' Exactly reverses SeeMore_Click by subtracting the same WidthIncrease and showing SeeMore
        ' again.
        panel.Size = New Drawing.Size(panel.Width - WidthIncrease, panel.Height)
        MCMCBox.Size = New Drawing.Size(MCMCBox.Width - WidthIncrease, MCMCBox.Height)
        SeeMore.Visible = True
        Me.Size = New Drawing.Size(Me.Width - WidthIncrease, Me.Height)
    End Sub

    Private Sub ModelBased_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelBased.CheckedChanged, XSize.TextChanged, BurnIn.TextChanged, gibbs.TextChanged, InitialStep.TextChanged, n0.TextChanged, maxss.TextChanged, WBMemoryClear.TextChanged, NLower.TextChanged
        ' Any edit, or a change of search method, offers the save-as-default option again, except
        ' in ValidatePosteriorApproximation mode, where Load hid it.
        If userSelection <> PgmOption.ValidatePosteriorApproximation Then SaveAsDefault.Visible = True
    End Sub
    '----------------------------------------------------------------------------
    '   DecimalStr(x, y) takes a string of digits with possibly a decimal separator (comma or dot)
    '       - x: a string of digits and eventually, once, a decimal separator;
    '       - y: true if the string to be returned must have a comma as decimal separator; false a dot;
    '   and returns a string of digits and, eventually, once, the decimal separator chosen.
    '----------------------------------------------------------------------------
    Public Function DecimalStr(ByVal x As String, Optional ByVal local As Boolean = True) As String
        ' With both flags true, "3.5" becomes "3,5"; otherwise "3,5" becomes "3.5".
        If local And ItalianStyle Then
            Return Replace(x, ".", ",")
        Else : Return Replace(x, ",", ".")        'The default is dot.
        End If
    End Function
    '----------------------------------------------------------------------------
    '   ForbiddenDecimalCharacter(x, y) takes two strings of digits with the possible:
    '       - x: decimal separators chosen by user, to be compared with allowed decimal
    '         separator to see if they are allowed, and returns "false" if they are, "true" if not.
    '         The comparison is not performed if x is the empty strings;
    '       - y: self-explanatory;
    '----------------------------------------------------------------------------
    Public Function ForbiddenDecimalCharacter(ByVal x As String, Optional ByVal y As String = "") As Boolean
        Dim allowed As Boolean = True
        ' Only the separator that does not match ItalianStyle counts as forbidden; a string with
        ' no separator is always allowed.
        If (Not (ItalianStyle) And Regex.IsMatch(x, ",")) Or (ItalianStyle And Regex.IsMatch(x, "\.")) Then allowed = False
        ' y is checked only when x passed and y is non-empty, so a failure in x is never masked by
        ' y.
        If allowed And Len(y) > 0 Then
            If (Not (ItalianStyle) And Regex.IsMatch(y, ",")) Or (ItalianStyle And Regex.IsMatch(y, "\.")) Then allowed = False
        End If
        Return Not (allowed)
    End Function
End Class
