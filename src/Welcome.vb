' Welcome is the start-up menu form. Each choice sets the shared userSelection and closes the
' modal dialog by setting DialogResult to OK, so the caller can act on that choice. The two
' file-based choices first call ReadPreviousOutputFile. They then check the shared flags and
' Problem state it leaves behind before closing. Cancelling a file dialog, or a file that fails
' those checks, leaves the form open.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class Welcome

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

     ''' <summary>
     ''' This one instance is reused on every click, and its DialogResult is read after it closes.
     ''' </summary>
     Public ScriptsList As New ScriptsList

    Private Sub SSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSize.Click
        userSelection = PgmOption.SSizeDetermination
        ' Assigning DialogResult on a form shown with ShowDialog closes it.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub www_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles www.LinkClicked
        OpenDocument("http://www.bayes-software.example/author")
    End Sub

    Private Sub ViewInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInstructions.Click
        OpenDocument(InstructionsManual)
    End Sub

    Private Sub ViewList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunFromScript.Click
        ' The welcome form is hidden while the script list is shown modally. If the list closes
        ' with OK, this form also closes with OK; otherwise the welcome form reappears.
        Me.Hide()
        ScriptsList.ShowDialog()
        Me.Show()
        If ScriptsList.DialogResult = DialogResult.OK Then DialogResult = DialogResult.OK
    End Sub

    Private Sub SelectedSampleSizes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedSampleSizes.Click
        userSelection = PgmOption.MySSizes
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Removes each run of text ending in a colon, which drops everything up to the last colon,
    ''' then trims. With compress, all whitespace is also removed, so "Size: 10 20" gives "1020".
    ''' Text with no colon is only trimmed or compressed.
    ''' </summary>
    Private Function ParmValue(ByVal txt As String, Optional ByVal compress As Boolean = True) As String
        Dim val As String = Regex.Replace(txt, "[^:]*:", "").Trim
        If compress Then val = Regex.Replace(val, "\s+", "")
        Return val
    End Function

    Private Sub Welcome_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The script option is available only when at least one script exists.
        RunFromScript.Enabled = nScripts > 0
        lblWelcome.Text = "Welcome to " & Pkg.name
        version.Text = "version " & Pkg.CurrentVersion
        Me.Text = Pkg.Title
    End Sub

    Private Sub mnuValidatePosteriorNormalApproximation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuValidatePosteriorNormalApproximation.Click
        OpenFileDialog1.Filter = Pkg.name & " output file (*.html)|*.html"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' These three settings are copied before the file is read and written back after, so the
        ' values in effect when the menu was chosen replace whatever the read put into Problem.
        Dim keep As ProblemStructure
        keep.PosteriorApproxMFCol = Problem.PosteriorApproxMFCol
        keep.PosteriorApproxMFRow = Problem.PosteriorApproxMFRow
        keep.PosteriorApproxXSize = Problem.PosteriorApproxXSize

        Dim FileName As String = OpenFileDialog1.FileName
        'SEEKING TO VALIDATE AN OUTPUT FILE
        ReadPreviousOutputFile(FileName, True)
        ' A complete file that fails File2ResumeIsOk matches neither branch, and the form stays
        ' open without a message.
        If Not Problem.Complete Then
            Dim msg As String = _
            "Calculations involved in " & FileName & " are not complete. Please resume before running Posterior Approximation Validation Check."
            MsgBox(msg, , "Invalid  file")
        ElseIf File2ResumeIsOk Then
            Problem.OutputFile = FileName
            userSelection = PgmOption.ValidatePosteriorApproximation
            RevisitingProblem = False
            Problem.PosteriorApproxMFCol = keep.PosteriorApproxMFCol
            Problem.PosteriorApproxMFRow = keep.PosteriorApproxMFRow
            Problem.PosteriorApproxXSize = keep.PosteriorApproxXSize
            ' Column types are defined from the loaded problem before the form closes.
            DefineAllColumnTypes()
            DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub ResumePreviousOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResumePreviousOutput.Click
        OpenFileDialog1.Filter = Pkg.name & " output file (*.html)|*.html"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' ToLower makes the check case-insensitive. The filter alone does not stop a user from
        ' typing another file name.
        Dim extension As String = Path.GetExtension(OpenFileDialog1.FileName).ToLower
        If extension <> ".html" Then
            Dim msg As String = Pkg.name & " output file extension must be .html."
            MsgBox(msg, , "Invalid  file type")
        Else
            Problem.Out2Resume = OpenFileDialog1.FileName
            ReadPreviousOutputFile(Problem.Out2Resume, False)
            If IsThisPkgOutput Then
                ' A revisited problem reuses the earlier previousUserSelection. Otherwise the file
                ' must pass File2ResumeIsOk, or the form stays open silently.
                If RevisitingProblem Then
                    DefineAllColumnTypes()
                    userSelection = previousUserSelection
                    DialogResult = DialogResult.OK
                ElseIf File2ResumeIsOk Then
                    userSelection = PgmOption.ResumePreviousProblem
                    DialogResult = DialogResult.OK
                End If
            Else
                Dim msg As String = "Not a " & Pkg.name & " output file; sorry."
                MsgBox(msg, , "Invalid  file")
            End If
        End If
    End Sub

    Private Sub ViewTmpDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewTmpDir.Click
        ' An empty TmpDir is treated as not yet set.
        If TmpDir.Length > 0 Then
            MsgBox("Temporary files for " & Pkg.name & " are saved to directory" & vbNewLine & TmpDir, , Pkg.name & " temporary files")
        Else
            MsgBox("Directory location for temporary files storage is not set yet.", , Pkg.name & " temporary files")
        End If
    End Sub

End Class
