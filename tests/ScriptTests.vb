''' <summary>
''' Problems registered for later and run from the script list.
''' </summary>
Public Class ScriptTests

    ''' <summary>
    ''' Registers problem (a) under label (after a refused one, when given) with output file out.
    ''' </summary>
    Private Shared Sub Register(ByVal label As String, ByVal out As String, Optional ByVal refused As String = Nothing)
        Dim d As New FormDriver
        DefineTests.AnswerLinearALC(d, 1)
        d.Add(Of ProblemReviewal)(Sub(f)
                                      Problem.Outfile = out
                                      f.lbloutfile.Text = out
                                      f.Register.PerformClick()
                                  End Sub)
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
        d.Run(AddressOf Dispatch)
        If refused IsNot Nothing Then Assert.Contains("Problem label", d.Seen)
        ReadScriptsList()
    End Sub

    <Fact>
    Public Sub RegisteredProblemsAreListedAndRunInTurn()
        DefineTests.NewProblem(PgmOption.SSizeDetermination)
        WinBUGSPath = RunTests.Stub
        Register("first", Path.Combine(AppDir, "one.html"))
        Assert.Equal(1, nScripts)
        Assert.Equal("first", script(0).lbl)
        Assert.Equal(Path.Combine(AppDir, "one.html"), script(0).HtmlOutfile)
        Assert.True((Now - script(0).EntryDate).TotalMinutes < 5)
        Assert.True(IsTemplate(script(0).HtmlOutfile))

        userSelection = PgmOption.SSizeDetermination
        Register("second", Path.Combine(AppDir, "two.html"), "FIRST")
        Assert.Equal(2, nScripts)

        frmWelcome = New Welcome
        Dim d As New FormDriver
        d.Add(Of ScriptsList)(Sub(f)
                                  Assert.Equal({"first", "second"}, f.ScriptsListBox.Items.Cast(Of String))
                                  f.SelectAll.PerformClick()
                                  f.DeleteAfterSubmission.Checked = True
                                  f.Run.PerformClick()
                              End Sub)
        d.Add(Of ViewOutputFiles)(Sub(f) f.Close())
        d.Run(Sub()
                  frmWelcome.ScriptsList.ShowDialog()
                  Dispatch()
              End Sub)
        For Each out As String In {"one.html", "two.html"}
            Assert.Contains("Complete=True", File.ReadAllText(Path.Combine(AppDir, out)))
            Assert.False(IsTemplate(Path.Combine(AppDir, out)))
        Next
        ReadScriptsList()
        Assert.Equal(0, nScripts)
    End Sub

    <Fact>
    Public Sub ScriptListSortsByDateOrInNaturalOrder()
        DefineTests.NewProblem(PgmOption.SSizeDetermination)
        Problem.nXVars = 1
        AllocateProblem()
        Problem.XVar(0).name = "x"
        For Each label As String In {"run10", "run9", "Run1"}
            Problem.ScriptLabel = label
            Problem.OutputFile = Path.Combine(AppDir, label & ".html")
            RegisterProblem()
            Threading.Thread.Sleep(20)
        Next
        ReadScriptsList()
        Dim order As New List(Of String)
        Dim d As New FormDriver
        d.Add(Of ScriptsList)(Sub(f)
                                  order.Add(String.Join(" ", f.ScriptsListBox.Items.Cast(Of String)))
                                  f.MenuItem4.PerformClick()
                                  order.Add(String.Join(" ", f.ScriptsListBox.Items.Cast(Of String)))
                                  f.Sort.PerformClick()
                                  order.Add(String.Join(" ", f.ScriptsListBox.Items.Cast(Of String)))
                                  f.MenuItem3.PerformClick()
                                  order.Add(String.Join(" ", f.ScriptsListBox.Items.Cast(Of String)))
                                  f.Close()
                              End Sub)
        d.Run(Sub() Call (New ScriptsList).ShowDialog())
        Assert.Equal({"run10 run9 Run1", "Run1 run9 run10", "run10 run9 Run1", "run10 run9 Run1"}, order)
    End Sub

End Class
