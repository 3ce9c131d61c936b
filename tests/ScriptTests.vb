''' <summary>
''' Problems registered for later and run from the script list.
''' </summary>
Public Class ScriptTests

    ''' <summary>
    ''' The problem of AnswerLinearALC defined and registered under label (after a refused one, when given) with
    ''' output file out.
    ''' </summary>
    Private Shared Sub AnswerRegister(ByVal d As FormDriver, ByVal label As String, ByVal out As String, Optional ByVal refused As String = Nothing)
        ' Problem.Outfile and the review's label are both set, then Register is clicked instead of
        ' running.
        DefineTests.AnswerLinearALC(d, 1)
        d.Add(Of ProblemReviewal)(Sub(f)
            Problem.Outfile = out
            f.lbloutfile.Text = out
            f.Register.PerformClick()
        End Sub)
        ' A refused label brings a message box, then the label form again.
        If refused IsNot Nothing Then
            d.Add(Of ProblemLabel)(Sub(f)
                f.lbl.Text = refused
                f.ok.PerformClick()
            End Sub)
            d.AddMessageBox()
        End If
        d.Add(Of ProblemLabel)(Sub(f)
            f.lbl.Text = label
            f.ok.PerformClick()
        End Sub)
    End Sub

    <Fact>
    Public Sub RegisteredProblemsAreListedAndRunInTurn()
        DefineTests.NewProblem(PgmOption.SSizeDetermination)
        WinBUGSPath = RunTests.Stub
        Dim one As String = Path.Combine(AppDir, "one.html")
        Dim two As String = Path.Combine(AppDir, "two.html")
        Dim d As New FormDriver
        AnswerRegister(d, "first", one)
        d.Run(AddressOf Dispatch)
        ' ReadScriptsList refills nScripts and script from the saved list.
        ReadScriptsList()
        Assert.Equal(1, nScripts)
        Assert.Equal("first", script(0).lbl)
        Assert.Equal(one, script(0).HtmlOutfile)
        Assert.True((Now - script(0).EntryDate).TotalMinutes < 5)
        ' Registering leaves a template at the output path, not results.
        Assert.True(IsTemplate(one))

        ' Overwrite declined, no other file: nothing runs, and the next Welcome option goes on.
        File.WriteAllText(one, "<html>earlier results</html>")
        Dim d2 As New FormDriver
        d2.Add(Of Welcome)(Sub(f) f.RunFromScript.PerformClick())
        d2.Add(Of ScriptsList)(Sub(f)
            f.SelectAll.PerformClick()
            f.Run.PerformClick()
        End Sub)
        ' In turn: a notice, No to overwriting one.html, the file dialog cancelled, and a last
        ' notice.
        d2.AddMessageBox()
        d2.AddMessageBox("No")
        d2.AddFileDialog(Nothing)
        d2.AddMessageBox()
        d2.Add(Of ScriptsList)(Sub(f) f.Close())
        d2.Add(Of Welcome)(Sub(f) f.SSize.PerformClick())
        ' "FIRST" is refused because "first" is already registered, case aside.
        AnswerRegister(d2, "second", two, "FIRST")
        d2.Run(AddressOf DefineTests.FromWelcome)
        Assert.Contains("Sorry", d2.Seen)
        Assert.Contains("Problem label", d2.Seen)
        ' Declining left the earlier results in one.html untouched.
        Assert.Equal("<html>earlier results</html>", File.ReadAllText(one))

        ' The first script fails (X covariance not positive definite): the second runs, then ErrorMsg.
        ReadScriptsList()
        ' The list order is not assumed; k picks the entry labelled "first".
        Dim k As Integer = IIf(script(0).lbl = "first", 0, 1)
        File.WriteAllText(script(k).fname, File.ReadAllText(script(k).fname).Replace("XCov(0)=1 0.5", "XCov(0)=1 5"))
        Dim listed As String = Nothing
        Dim failure As String = Nothing
        Dim d3 As New FormDriver
        d3.Add(Of Welcome)(Sub(f) f.RunFromScript.PerformClick())
        d3.Add(Of ScriptsList)(Sub(f)
            listed = String.Join(" ", f.ScriptsListBox.Items.Cast(Of String))
            f.SelectAll.PerformClick()
            f.DeleteAfterSubmission.Checked = True
            f.Run.PerformClick()
        End Sub)
        d3.AddMessageBox()
        ' Yes to overwriting.
        d3.AddMessageBox("Yes")
        d3.Add(Of ErrorMsg)(Sub(f)
            ' two.html is no longer a template when ErrorMsg shows, so the second script ran
            ' before the failure was reported.
            failure = f.lblFromScript.Text & " " & IsTemplate(two)
            f.Close()
        End Sub)
        d3.Run(AddressOf DefineTests.FromWelcome)
        Assert.Equal("first second", listed)
        Assert.Equal("(launched from script first) False", failure)
        Assert.Contains("Complete=True", File.ReadAllText(two))
        Assert.Contains("Complete=False", File.ReadAllText(one))
        ReadScriptsList()
        ' Only the failed "first" is left; the script that ran was deleted after submission.
        Assert.Equal(1, nScripts)
        Assert.Equal("first", script(0).lbl)
    End Sub

    <Fact>
    Public Sub ScriptListSortsByDateOrInNaturalOrder()
        DefineTests.NewProblem(PgmOption.SSizeDetermination)
        ' One X variable named x is enough for RegisterProblem.
        Problem.nXVars = 1
        AllocateProblem()
        Problem.XVar(0).name = "x"
        For Each label As String In {"run10", "run9", "Run1", "RUN9", "run20261216153045"}
            Problem.ScriptLabel = label
            Problem.OutputFile = Path.Combine(AppDir, label & ".html")
            RegisterProblem()
            ' The pause gives each entry its own entry time, so the date order is the registration
            ' order.
            Threading.Thread.Sleep(20)
        Next
        ReadScriptsList()
        Dim order As New List(Of String)
        Dim distinctListed As Integer
        Dim d As New FormDriver
        d.Add(Of ScriptsList)(Sub(f)
            order.Add(String.Join(" ", f.ScriptsListBox.Items.Cast(Of String)))
            ' Labels equal but for case are both listed, in either order.
            f.MenuItem4.PerformClick()
            ' Case differences count as distinct: all 5 labels stay listed.
            distinctListed = f.ScriptsListBox.Items.Cast(Of String).Distinct().Count()
            order.Add(String.Join(" ", f.ScriptsListBox.Items.Cast(Of String)).ToLower)
            ' Sort gives the reverse of the natural order, with run10 above run9.
            f.Sort.PerformClick()
            order.Add(String.Join(" ", f.ScriptsListBox.Items.Cast(Of String)).ToLower)
            ' MenuItem3 brings back the date order.
            f.MenuItem3.PerformClick()
            order.Add(String.Join(" ", f.ScriptsListBox.Items.Cast(Of String)))
            ' A filter that is no regular expression is refused.
            f.MenuItem6.PerformClick()
            ' "run(" leaves a group unclosed, so the filter is refused with the queued message
            ' box.
            f.String2Match.Text = "run("
            f.btnScriptsFilter.PerformClick()
            f.Close()
        End Sub)
        d.AddMessageBox()
        ' The list form is opened directly, without Welcome.
        d.Run(Sub() Call (New ScriptsList).ShowDialog())
        Assert.Equal({"run10 run9 Run1 RUN9 run20261216153045", "run1 run9 run9 run10 run20261216153045", "run20261216153045 run10 run9 run9 run1", "run10 run9 Run1 RUN9 run20261216153045"}, order)
        Assert.Equal(5, distinctListed)
    End Sub

End Class
