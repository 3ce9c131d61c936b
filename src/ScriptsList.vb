' Lists stored script files in a dialog so the user can select, view, delete, filter, sort and run
' them. Each list box position maps through Main.scriptindex to an entry in Main.script, so every
' handler translates a list position through scriptindex before touching a script's file, label or
' output file. Before a reorder, the current selection is copied into each script's selected flag,
' and ListScripts rebuilds the box from scriptindex and restores those flags. Run sets options on
' Problem, then checks each selected script's HTML output file for overwrites and closes the
' dialog with OK only when every conflict is resolved.
Option Strict Off
Option Explicit On 
Partial Public Class ScriptsList

    Public FirstLoad As Boolean = True
    ''' <summary>
    ''' SortKey 1 means entry-date order and 0 means label order (MenuItem4); it also indexes
    ''' Main.ScriptsOrder, whose sign records whether that key's order is currently reversed.
    ''' </summary>
    Dim SortKey As Integer = 1 'sort by date of entry (field EntryDate) by default
    ''' <summary>
    ''' Set by ConfirmOutputfileLocation and read by Run_Click right after it; False when the user
    ''' cancelled the save dialog for a conflicting script.
    ''' </summary>
    Public SuccessfulOutputfileLocationConfirmation As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete.Click
        Dim i, nSelected As Integer
        Dim response As MsgBoxResult
        nSelected = ScriptsListBox.SelectedItems.Count
        If nSelected = 0 Then MsgBox("No script file selected.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Script deletion") : Exit Sub
        response = MsgBox("Selected scripts will be permanently deleted without being submitted.", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "Script deletion")
        If response <> MsgBoxResult.Ok Then Exit Sub
        ' SelectedIndices are list positions, mapped through scriptindex to the script whose file
        ' is deleted; all deletes finish before the list is reread.
        For Each i In ScriptsListBox.SelectedIndices
            IO.File.Delete(Main.script(Main.scriptindex(i)).fname)
        Next
        ' Rereading refreshes nScripts and the script arrays after the files are gone, so the
        ' count label and the list box are redrawn from current data.
        Main.ReadScriptsList()
        mscripts.Text = CStr(Main.nScripts) & " scripts"
        ListScripts()
    End Sub

    Private Sub ScriptsList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The sort and fill run only while FirstLoad is True, so a later Load keeps the current
        ' order and selection.
        If FirstLoad Then
            SortByEntryDate()
            ListScripts()
            FirstLoad = False
            mscripts.Text = CStr(Main.nScripts) & " scripts"
        End If
    End Sub

    Private Sub ListScripts()
        Dim i As Integer
        ScriptsListBox.Items.Clear()
        ' Position i shows script scriptindex(i), and a script whose selected flag is set is
        ' reselected, which carries the selection across a resort.
        For i = 0 To nScripts - 1
            ScriptsListBox.Items.Add(Main.script(Main.scriptindex(i)).lbl)
            If Main.script(Main.scriptindex(i)).selected Then Me.ScriptsListBox.SetSelected(i, True)
        Next
    End Sub

    Private Sub Run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Run.Click
        Dim nSelected As Integer
        ' UseDefaultOutputLocation is never changed, so the overwrite check always runs.
        Dim UseDefaultOutputLocation As Boolean = True
        Dim msge As String

        nSelected = ScriptsListBox.SelectedItems.Count
        If nSelected = 0 Then MsgBox("No script file selected.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Running scripts") : Exit Sub
        ' These Problem options are set before the overwrite check, so they stay set even when the
        ' check fails and the dialog remains open.
        Problem.RunFromScripts = True
        Problem.DeleteScriptsAfterSubmission = Me.DeleteAfterSubmission.Checked

        If UseDefaultOutputLocation Then
            ConfirmOutputfileLocation()
            If SuccessfulOutputfileLocationConfirmation Then
                ' Setting DialogResult on a modally shown form closes it and hands OK to the
                ' caller.
                Me.DialogResult = DialogResult.OK
            Else
                msge = "Alternate output file location was not specified for a few scripts." & vbCrLf
                msge &= "To proceed, please click Run again and either confirm or choose alternate output file location for each script" & vbCrLf
                msge &= "that would overwite an existing file."
                MsgBox(msge, MsgBoxStyle.Critical, "Sorry")
            End If
        End If
    End Sub

    Private Sub SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAll.Click
        Dim i As Integer
        ' Selects every list position from 0 to nScripts - 1, adding to any existing selection.
        For i = 0 To nScripts - 1
            Me.ScriptsListBox.SetSelected(i, True)
        Next
    End Sub

    Private Sub View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles View.Click
        Dim nSelected, i As Integer
        Dim msge As String
        nSelected = ScriptsListBox.SelectedItems.Count
        If nSelected = 0 Then MsgBox("No script file selected.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Viewing script") : Exit Sub
        If nSelected > 1 Then MsgBox("Too many script files selected." & vbCrLf & "Please select only one script to view at a time.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Viewing script") : Exit Sub
        ' With exactly one item selected, SelectedIndex is that position, mapped here to the
        ' script index.
        i = Main.scriptindex(ScriptsListBox.SelectedIndex)
        If IO.File.Exists(script(i).HtmlOutfile) Then
            OpenDocument(script(i).HtmlOutfile)
        Else
            msge = "Sorry. The temporary Html Output File corresponding to this script cannot be found: hence this script cannot be viewed." & vbCrLf
            msge &= "However, it can still be run."
            MsgBox(msge, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Viewing script")
        End If
    End Sub

    Private Sub ViewInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInstructions.Click
        OpenDocument(Main.InstructionsManual)
    End Sub

    Private Sub Sort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sort.Click
        RegisterSelectedScripts()
        ' Flipping the sign for the current key lets a later label sort know to reverse, while
        ' reversing scriptindex in place reverses the display; RegisterSelectedScripts runs first
        ' so the selection survives the reorder.
        Main.ScriptsOrder(SortKey) *= -1 'reverse order
        Array.Reverse(Main.scriptindex)
        ListScripts()
    End Sub


    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' Choosing the key that is already active does nothing.
        If SortKey = 1 Then Exit Sub
        MenuItem3.Checked = True
        MenuItem4.Checked = False
        SortKey = 1
        RegisterSelectedScripts()
        SortByEntryDate()
        ListScripts()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

        Dim i, j As Integer
        Dim swap As String
        ' With nScripts = 0 this declares an empty array and none of the loops below run.
        Dim lbl(nScripts - 1) As String

        If SortKey = 0 Then Exit Sub
        MenuItem3.Checked = False
        MenuItem4.Checked = True
        SortKey = 0

        RegisterSelectedScripts()

        For i = 0 To nScripts - 1   'list of all script labels in lower case
            lbl(i) = script(i).lbl.ToLower
        Next

        ' Each outer pass i leaves the smallest remaining label at position i, swapping whenever a
        ' later label compares smaller under StringsAlphaNumComparison.
        For i = 0 To nScripts - 2   'lower-cased script labels are bubble order sorted alpha-numerically
            For j = i + 1 To nScripts - 1
                If StringsAlphaNumComparison(lbl(i), lbl(j)) > 0 Then
                    swap = lbl(i)
                    lbl(i) = lbl(j)
                    lbl(j) = swap
                End If
            Next
        Next

        'Next loops are inefficient, but in practice, will for all practical purposes always execute fast enough:
        'nScripts will never be enormous

        For i = 0 To nScripts - 1
            ' Each sorted position takes the first script whose lower-cased label equals the
            ' sorted label and that no earlier position took.
            For j = 0 To nScripts - 1
                ' IndexOf searches only the i entries from position 0, so slots i and later, which
                ' still hold the old order, are ignored; labels equal after lower-casing, such as
                ' "Run" and "run", therefore land in ascending script index order.
                If script(j).lbl.ToLower = lbl(i) And Array.IndexOf(scriptindex, j, 0, i) < 0 Then scriptindex(i) = j : GoTo denext
            Next
denext:
        Next

        ' A negative entry means label order was reversed earlier with Sort, so the new
        ' alphabetical order is flipped to match.
        If ScriptsOrder(SortKey) < 0 Then Array.Reverse(scriptindex)
        ListScripts()
    End Sub

    ''' <summary>
    ''' Compares labels number-aware: first the text before the first digit run, then that run's
    ''' numeric value, then the remainders recursively; for example "run9" against "run10" has equal
    ''' prefixes and 9 &lt; 10, so it returns -1 where plain text order would put "run10" first.
    ''' Equal labels return 1, never 0.
    ''' </summary>
    Private Function StringsAlphaNumComparison(ByVal lbl1 As String, ByVal lbl2 As String) As Integer
        Dim m1 As System.Text.RegularExpressions.Match
        Dim m2 As System.Text.RegularExpressions.Match
        m1 = System.Text.RegularExpressions.Regex.Match(lbl1, "\d+")    'label1 may contain at least one digit
        m2 = System.Text.RegularExpressions.Regex.Match(lbl2, "\d+")    'label2 may contain at least one digit
        If (m1.Success And m2.Success) Then 'labels contain at least one digit within them
            Dim nonDigi1, nonDigi2 As String
            Dim digi1, digi2 As Double
            nonDigi1 = lbl1.Substring(0, m1.Index)
            nonDigi2 = lbl2.Substring(0, m2.Index)
            If nonDigi1 = nonDigi2 Then 'the two labels are identical before first digit
                ' Under Option Strict Off the digit text converts implicitly to Double, so leading
                ' zeros do not count: "a007b" and "a7c" tie on 7 and are decided by "b" against
                ' "c".
                digi1 = m1.Value
                digi2 = m2.Value
                If digi1 = digi2 Then   'label1 and label2 are identical up to the end of the first number
                    Dim midlbl1, midlbl2 As String
                    midlbl1 = lbl1.Substring(m1.Index + m1.Length)
                    midlbl2 = lbl2.Substring(m2.Index + m2.Length)
                    Return StringsAlphaNumComparison(midlbl1, midlbl2)
                Else
                    Return IIf((digi1 < digi2), -1, 1)
                End If
            Else   'first non digits are different: rise if label1 smaller
                Return IIf((nonDigi1 < nonDigi2), -1, 1)
            End If
        Else    'labels contain no digit within them
            ' Also reached when only one label has a digit, so the whole labels are compared as
            ' plain strings.
            Return IIf(lbl1 < lbl2, -1, 1)
        End If
    End Function

    ''' <summary>
    ''' Clears every flag and then sets those at selected positions, so the flags mirror the list
    ''' box exactly.
    ''' </summary>
    Private Sub RegisterSelectedScripts()
        Dim ns As Integer

        For ns = 0 To nScripts - 1
            script(ns).selected = False
        Next

        For Each ns In ScriptsListBox.SelectedIndices
            script(scriptindex(ns)).selected = True
        Next
    End Sub

    Private Function IsPosteriorApproxValidationScript() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The first pass marks each selected script whose output file exists, skipping those for
    ''' posterior approximation validation and those IsTemplate accepts; the second pass asks about
    ''' each marked script. Yes keeps the existing file, No opens a save dialog whose chosen name,
    ''' forced to .html, replaces HtmlOutfile, and cancelling sets the flag False and stops asking
    ''' about the remaining scripts.
    ''' </summary>
    Private Sub ConfirmOutputfileLocation()
        Dim ns, nSelected, overwrite As Integer
        Dim msge As String
        Dim response As MsgBoxResult

        overwrite = 0
        SuccessfulOutputfileLocationConfirmation = True

        'look for possible overwrites:
        For Each ns In ScriptsListBox.SelectedIndices
            ' Reset on each call so a flag from an earlier Run cannot cause a prompt for a file
            ' that has since gone.
            script(scriptindex(ns)).AskOverwritePermission = False
            If Not IO.File.Exists(script(scriptindex(ns)).HtmlOutfile) Then Continue For
            If script(scriptindex(ns)).IsForPosteriorApproxValidation Then Continue For
            If IsTemplate(script(scriptindex(ns)).HtmlOutfile) Then Continue For
            script(scriptindex(ns)).AskOverwritePermission = True
            overwrite += 1
        Next


        If overwrite <= 0 Then Exit Sub

        nSelected = ScriptsListBox.SelectedItems.Count
        ' The wording depends on counts: several conflicts, one conflict with a single selection,
        ' or one conflict among several selected scripts.
        If overwrite > 1 Then
            msge = "Some of the selected scripts (" & overwrite & ") would overwrite existing output files." & vbCrLf
            msge &= "You will next be asked to confirm overwrite or modify output files location."
        Else
            If nSelected = 1 Then
                msge = "This script would overwrite an existing output file." & vbCrLf
                msge &= "You will next be asked to confirm overwrite or modify output file location."
            Else
                msge = "A script would overwrite an existing output file." & vbCrLf
                msge &= "You will next be asked to confirm overwrite or modify output file location."
            End If
        End If

        MsgBox(msge, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Possible overwrite")
        For Each ns In ScriptsListBox.SelectedIndices
            If Not script(scriptindex(ns)).AskOverwritePermission Then Continue For
            msge = "Running script " & script(scriptindex(ns)).lbl & " would write output to file " & script(scriptindex(ns)).HtmlOutfile & "," & vbCrLf
            msge &= "which already exists." & vbCrLf & vbCrLf & "Overwrite?"
            response = MsgBox(msge, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "Possible overwrite")
            If response = MsgBoxResult.No Then
                SaveFileDialog1.Filter = Main.Pkg.name & " Output File (*.html)|*.html"
                SaveFileDialog1.Title = "Save " & script(scriptindex(ns)).lbl & " Output As:"
                ' Cleared so a name chosen in the previous script's dialog is not mistaken for a
                ' new choice when the user cancels.
                SaveFileDialog1.FileName = String.Empty
                SaveFileDialog1.ShowDialog()
                If SaveFileDialog1.FileName <> String.Empty Then
                    script(scriptindex(ns)).HtmlOutfile = ForcedHtmlExtension(SaveFileDialog1.FileName, "html")
                Else
                    SuccessfulOutputfileLocationConfirmation = False
                    Exit For
                End If
            End If
        Next
    End Sub

    Private Sub LargerView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargerView.Click
        ' The buttons and label on the right move 440 pixels right while the panel, list,
        ' select-all button and form widen by the same amount; hiding LargerView keeps this from
        ' happening twice.
        Dim addy As Integer = 440
        LargerView.Visible = False
        Run.Location = New Point(Run.Location.X + addy, Run.Location.Y)
        DeleteAfterSubmission.Location = New Point(DeleteAfterSubmission.Location.X + addy, DeleteAfterSubmission.Location.Y)
        Delete.Location = New Point(Delete.Location.X + addy, Delete.Location.Y)
        View.Location = New Point(View.Location.X + addy, View.Location.Y)
        mscripts.Location = New Point(mscripts.Location.X + addy, mscripts.Location.Y)
        panel.Size = New Size(panel.Width + addy, panel.Height)
        ScriptsListBox.Size = New Size(ScriptsListBox.Width + addy, ScriptsListBox.Height)
        SelectAll.Size = New Size(Me.SelectAll.Width + addy, Me.SelectAll.Height)
        Me.Size = New Size(Me.Width + addy, Me.Height)
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        panelScriptsFilter.Visible = True
    End Sub

    Private Sub btnScriptsFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScriptsFilter.Click
        Dim ns As Integer
        Dim isOK As Boolean
        Dim lbl2match As String

        ' A text that is no regular expression is refused, and the filter stays open.
        Try
            ' Matching against an empty string serves only to validate the pattern, since Regex
            ' throws ArgumentException for malformed patterns.
            System.Text.RegularExpressions.Regex.Match(String.Empty, String2Match.Text)
        Catch ex As ArgumentException
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Invalid filter")
            Exit Sub
        End Try
        For ns = 0 To nScripts - 1
            lbl2match = script(scriptindex(ns)).lbl
            ' Xor with cbWithout inverts the test, so when it is checked the scripts whose label
            ' does not match are selected; every position is set, replacing the previous
            ' selection.
            isOK = (System.Text.RegularExpressions.Regex.Match(lbl2match, String2Match.Text).Success) Xor cbWithout.Checked
            ScriptsListBox.SetSelected(ns, isOK)
        Next
        panelScriptsFilter.Visible = False
    End Sub

    Private Sub String2Match_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles String2Match.TextChanged
        ' An empty pattern would match every label, so the filter button stays disabled until some
        ' text is entered.
        btnScriptsFilter.Enabled = (String2Match.Text <> String.Empty)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
