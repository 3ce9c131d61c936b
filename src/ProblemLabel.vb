''' <summary>
''' Dialog for choosing a label for the current problem: the OK handler collapses whitespace in the
''' entered text, rejects empty input, and uses AllowedLabel to reject labels that match, ignoring
''' case, any of the first Main.nScripts entries in Main.script. An accepted label is stored on
''' Main.Problem.ScriptLabel.
''' </summary>
Public Class ProblemLabel
    Public FirstLoad As Boolean = True
    Public ThisProblemLabel As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub proceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        ' always linked to Main.Problem which must be assigned properly before this Form is requested
        Const OneOrMoreSpaces As String = "\s+"
        Dim Msg As String

        ' Concatenating with String.Empty turns a Nothing Text into an empty string before Trim is
        ' called.
        ThisProblemLabel = String.Empty + lbl.Text

        ' For example, "  a   b " becomes "a b".
        ThisProblemLabel = System.Text.RegularExpressions.Regex.Replace(ThisProblemLabel.Trim(), OneOrMoreSpaces, " ") ' remove multiple spaces, replace by singles

        If ThisProblemLabel.Length() = 0 Then
            MsgBox("Please do not leave text box empty.", MsgBoxStyle.Critical, "Problem label")
            Exit Sub
        End If

        ' The label is lowercased here because AllowedLabel compares it directly with lowercased
        ' stored labels.
        If AllowedLabel(ThisProblemLabel.ToLower()) Then
            Main.Problem.ScriptLabel = ThisProblemLabel
            ' Setting DialogResult closes the dialog with OK; on rejection it stays open for
            ' another try.
            DialogResult = DialogResult.OK
        Else
            Msg = "This label was already used for a problem entered earlier and that is still waiting for submission." & ControlChars.CrLf & "Please enter a different label for this new problem."
            MsgBox(Msg, MsgBoxStyle.Critical, "Problem label")
        End If

    End Sub
    ''' <summary>
    ''' Returns False at the first stored label matching lbl, and True when nScripts is zero or
    ''' nothing matches.
    ''' </summary>
    Private Function AllowedLabel(ByVal lbl As String) As Boolean
        AllowedLabel = True ' default

        If Main.nScripts > 0 Then
            For i As Integer = 0 To Main.nScripts - 1
                If Main.script(i).lbl.ToLower() = lbl Then
                    AllowedLabel = False
                    Exit Function
                End If
            Next i
        End If

    End Function

    Private Sub ViewInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInstructions.Click
        OpenDocument(Main.InstructionsManual)
    End Sub


    Private Sub ProblemLabel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
